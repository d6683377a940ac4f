' Stand-in for Microsoft Word's automation server, for machines without Word (Mono on Linux).
' CreateObject("Word.Application") finds the Application class below by its ProgId. It holds
' only the members that frmMain calls, and does the work on the file itself: .txt files as text;
' .rtf files as text outside the control words; .docx, .docm and .dotx in the text of
' word/document.xml inside the zip. A file that it can't read (a .doc or .dot binary, a text file
' that is not UTF-8 or Unicode, or an Open XML file that is not a zip, as a password-protected one
' is) fails to open with an error, as it would in Word.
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
    Friend ReadOnly IsRtf As Boolean

    Friend Sub New(ByVal file As String)
        path = file
        Dim extension = IO.Path.GetExtension(file).ToLowerInvariant
        IsRtf = extension = ".rtf"
        Select Case extension
            Case ".txt", ".rtf"
                ' UTF-16 with its byte order mark, else strict UTF-8: other bytes would be lost on saving.
                Dim bytes = IO.File.ReadAllBytes(file)
                Body = If(bytes.Length > 1 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE, Text.Encoding.Unicode, New Text.UTF8Encoding(False, True)).GetString(bytes)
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
    ''' text of each w:t element is searched, not its entities; in an .rtf not its control words.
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
                Function(m) m.Groups(1).Value & replaceText(m.Groups(2).Value, find, replacement, "&#?\w+;", found) & m.Groups(3).Value)
        ElseIf doc.IsRtf Then
            doc.Body = replaceText(doc.Body, rtfText(find), rtfText(replacement), "\\[a-zA-Z]+-?\d* ?|\\'[0-9a-fA-F]{2}|\\[\s\S]", found)
        ElseIf doc.Body.Contains(find) Then
            found = True
            doc.Body = doc.Body.Replace(find, replacement)
        End If
        Return found
    End Function

    ''' <summary>Replaces find in text, but not where it stands inside a match of markup.</summary>
    Private Shared Function replaceText(ByVal text As String, ByVal find As String, ByVal replacement As String, ByVal markup As String, ByRef found As Boolean) As String
        Dim hit = False
        text = Regex.Replace(text, "(" & Regex.Escape(find) & ")|" & markup,
            Function(m)
                If Not m.Groups(1).Success Then Return m.Value
                hit = True
                Return replacement
            End Function)
        found = found OrElse hit
        Return text
    End Function

    ''' <summary>Text as RTF writes it: \, { and } escaped, and other than ASCII as \uN?.</summary>
    Private Shared Function rtfText(ByVal text As String) As String
        Return Regex.Replace(text, "[\\{}]|[^\x00-\x7F]", Function(m) If(AscW(m.Value) < 128, "\" & m.Value, "\u" & ((AscW(m.Value) + 32768) Mod 65536 - 32768) & "?"))
    End Function

    Private Shared Function xmlText(ByVal text As String) As String
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function
End Class
