' Stand-in for Microsoft Word's automation server, for machines without Word (Mono on Linux).
' CreateObject("Word.Application") finds the Application class below by its ProgId. It holds
' only the members that frmMain calls, and does the work on the file itself: .txt and .rtf files
' as text; .docx, .docm and .dotx in the text of word/document.xml inside the zip. A file that it
' can't read (a .doc or .dot binary, or an Open XML file that is not a zip, as a password-protected
' one is) fails to open with an error, as it would in Word.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("Word.Application")>
Public Class Application
    Public ReadOnly Property Documents As New Documents

    Public Sub Quit()
    End Sub
End Class

Public Class Documents
    ''' <summary>The password is not used: a protected file can't be read here in any case.</summary>
    Public Function Open(ByVal FileName As Object, Optional ByVal ConfirmConversions As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing,
                         Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal PasswordDocument As Object = Nothing) As Document
        Return New Document(CStr(FileName))
    End Function
End Class

Public Class Document
    Private ReadOnly path As String
    Private ReadOnly zipBytes As Byte()
    Friend Body As String

    Friend Sub New(ByVal file As String)
        path = file
        Select Case IO.Path.GetExtension(file).ToLowerInvariant
            Case ".txt", ".rtf"
                Body = IO.File.ReadAllText(file)
            Case ".docx", ".docm", ".dotx"
                zipBytes = IO.File.ReadAllBytes(file)
                Using zip As New ZipArchive(New MemoryStream(zipBytes)), reader As New StreamReader(zip.GetEntry("word/document.xml").Open())
                    Body = reader.ReadToEnd()
                End Using
            Case Else
                Throw New COMException("The file can't be opened: " & file)
        End Select
    End Sub

    Friend ReadOnly Property IsZip As Boolean
        Get
            Return zipBytes IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property Content As Range
        Get
            Return New Range(Me)
        End Get
    End Property

    Public Sub Save()
        SaveAs(path)
    End Sub

    Public Sub SaveAs(ByVal FileName As Object)
        If Not IsZip Then
            IO.File.WriteAllText(CStr(FileName), Body)
            Return
        End If
        Dim output As New MemoryStream
        Using source As New ZipArchive(New MemoryStream(zipBytes)), target As New ZipArchive(output, ZipArchiveMode.Create, True)
            For Each entry In source.Entries
                Using read = entry.Open(), write = target.CreateEntry(entry.FullName).Open()
                    If entry.FullName = "word/document.xml" Then
                        Dim bytes = New Text.UTF8Encoding(False).GetBytes(Body)
                        write.Write(bytes, 0, bytes.Length)
                    Else
                        read.CopyTo(write)
                    End If
                End Using
            Next
        End Using
        IO.File.WriteAllBytes(CStr(FileName), output.ToArray())
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
    End Sub
End Class

Public Class Range
    Private ReadOnly doc As Document

    Friend Sub New(ByVal document As Document)
        doc = document
    End Sub

    Public ReadOnly Property Find As Find
        Get
            Return New Find(doc)
        End Get
    End Property

    ''' <summary>Only clearing (0) is done: the highlight marks of a .docx are dropped.</summary>
    Public WriteOnly Property HighlightColorIndex As Integer
        Set(ByVal value As Integer)
            If value = 0 AndAlso doc.IsZip Then doc.Body = Regex.Replace(doc.Body, "<w:highlight\b[^>]*/>", "")
        End Set
    End Property
End Class

Public Class Find
    Private ReadOnly doc As Document

    Friend Sub New(ByVal document As Document)
        doc = document
    End Sub

    ''' <summary>
    ''' Replaces every FindText with ReplaceWith, matching case, and says whether any was found;
    ''' that is how frmMain calls it (MatchCase True, Replace wdReplaceAll). In a .docx only the
    ''' text of each w:t element is searched.
    ''' </summary>
    Public Function Execute(ByVal FindText As Object, ByVal MatchCase As Object, ByVal MatchWholeWord As Object, ByVal MatchWildcards As Object,
                            ByVal MatchSoundsLike As Object, ByVal MatchAllWordForms As Object, ByVal Forward As Object, ByVal Wrap As Object,
                            ByVal Format As Object, ByVal ReplaceWith As Object, ByVal Replace As Object) As Boolean
        Dim find = CStr(FindText), replacement = CStr(ReplaceWith)
        Dim found = False
        If doc.IsZip Then
            find = xmlText(find)
            replacement = xmlText(replacement)
            doc.Body = Regex.Replace(doc.Body, "(<w:t(?:\s[^>]*)?>)([^<]*)(</w:t>)",
                Function(m)
                    If Not m.Groups(2).Value.Contains(find) Then Return m.Value
                    found = True
                    Return m.Groups(1).Value & m.Groups(2).Value.Replace(find, replacement) & m.Groups(3).Value
                End Function)
        ElseIf doc.Body.Contains(find) Then
            found = True
            doc.Body = doc.Body.Replace(find, replacement)
        End If
        Return found
    End Function

    Private Shared Function xmlText(ByVal text As String) As String
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function
End Class
