Imports System.IO
Imports System.ComponentModel
''' <summary>
''' The main window: the file list, the Find/Replace word grid and one button for each job. Most
''' buttons open frmOption on a panel; frmOption then calls back into the public methods below.
''' lstAlertBox holds the program's messages by index.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Gives the next message box the captions passed in, in button order, and centres it on the
    ''' main window. The box is a form of its own in Application.OpenForms, so a timer started
    ''' before it opens finds it and patches it once.
    ''' </summary>
    Public Class Nobugz
        Private Shared captions As String()
        Private Shared WithEvents patchTimer As New Timer With {.Interval = 20}

        Public Shared Sub PatchMsgBox(ByVal texts As String())
            captions = texts
            patchTimer.Start()
        End Sub

        Private Shared Sub patchTimer_Tick(sender As Object, e As EventArgs) Handles patchTimer.Tick
            Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm")
            If box Is Nothing Then Return
            patchTimer.Stop()
            Dim buttons = box.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).ToList
            For i = 0 To Math.Min(buttons.Count, captions.Length) - 1
                buttons(i).Text = captions(i)
            Next
            Dim main As Form = Application.OpenForms.OfType(Of frmMain).FirstOrDefault
            If main IsNot Nothing Then
                box.Location = New Point(main.Left + (main.Width - box.Width) \ 2, main.Top + (main.Height - box.Height) \ 2)
            End If
        End Sub
    End Class

    Private bgStatus As Label
    Private bgAdded As Integer

    ''' <summary>A message of lstAlertBox, with its {0}, {1} filled in.</summary>
    Friend Function msg(ByVal index As Integer, ByVal ParamArray args() As Object) As String
        Return String.Format(lstAlertBox.Items(index).ToString, args)
    End Function

    Friend Sub alert(ByVal text As String)
        Nobugz.PatchMsgBox(New String() {lstAlertBox.Items(67).ToString})
        MsgBox(text, , lstAlertBox.Items(71))
    End Sub

    Private Sub showOption(ByVal panel As String)
        GlobalVariables.panelOption = panel
        frmOption.ShowDialog(Me)
        ' Under Mono a dialog that hides itself, rather than closing, leaves its owner disabled.
        Me.Enabled = True
    End Sub

    Private Sub panelButton_Click(sender As Object, e As EventArgs) Handles btnAddFolder.Click, btnFilterExt.Click, btnFilterName.Click, btnLoadWords.Click, btnImportWords.Click
        showOption(CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub btnAddFiles_Click(sender As Object, e As EventArgs) Handles btnAddFiles.Click
        If ofdAddFiles.ShowDialog(Me) = DialogResult.OK Then
            showOption("progressFiles")
        End If
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If lstFiles.SelectedIndices.Count = 0 Then
            alert(msg(0))
        Else
            showOption("removingFiles")
        End If
    End Sub

    Private Sub btnExportWords_Click(sender As Object, e As EventArgs) Handles btnExportWords.Click
        If wordPairs().Count = 0 Then
            alert(msg(3))
        Else
            showOption("export")
        End If
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        If lstFiles.Items.Count = 0 Then
            alert(msg(4))
        ElseIf wordPairs().Count = 0 Then
            alert(msg(5))
        Else
            showOption("start")
        End If
    End Sub

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        GlobalClass.ShowRegistrationForm(New BuyForm)
    End Sub

    ''' <summary>Adds a path to the file list unless it is listed already, in any case.</summary>
    Private Function addFile(ByVal file As String) As Boolean
        If lstFiles.FindStringExact(file) <> ListBox.NoMatches Then Return False
        lstFiles.Items.Add(file)
        Return True
    End Function

    ''' <summary>
    ''' Adds the files of a folder (and of its subfolders with allDirectories) that match the
    ''' patterns that frmOption left in its Tag, split at "," and ";".
    ''' </summary>
    Public Sub loadAndSearchFiles(ByVal lblStatus As Label, ByVal folder As String, ByVal allDirectories As Boolean)
        Dim added As Integer = 0
        If Directory.Exists(folder) Then
            Dim scope = If(allDirectories, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
            Try
                For Each pattern In frmOption.Tag.ToString.Split(New Char() {","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                    If GlobalVariables.stopProcess Then Exit For
                    For Each file In Directory.GetFiles(folder, pattern.Trim, scope)
                        If GlobalVariables.stopProcess Then Exit For
                        lblStatus.Text = msg(8, file)
                        If addFile(file) Then added += 1
                        Application.DoEvents()
                    Next
                Next
            Catch ex As Exception
                ' A subfolder that can't be read (access denied) ends the search.
                alert(msg(18, ex.Message))
            End Try
            lblStatus.Text = msg(7, added)
        Else
            alert(msg(70))
        End If
        frmOption.Hide()
    End Sub

    ''' <summary>Adds the files picked in the Add files dialog, on a BackgroundWorker.</summary>
    Public Sub loadFilesViaBG(ByVal lblStatus As Label)
        bgStatus = lblStatus
        bgAdded = 0
        bgwAddFiles.RunWorkerAsync(ofdAddFiles.FileNames)
    End Sub

    Private Sub bgwAddFiles_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgwAddFiles.DoWork
        Dim files = CType(e.Argument, String())
        For i = 0 To files.Length - 1
            bgwAddFiles.ReportProgress((i + 1) * 100 \ files.Length, files(i))
        Next
    End Sub

    Private Sub bgwAddFiles_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bgwAddFiles.ProgressChanged
        bgStatus.Text = msg(8, e.UserState)
        If addFile(e.UserState.ToString) Then bgAdded += 1
    End Sub

    Private Sub bgwAddFiles_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bgwAddFiles.RunWorkerCompleted
        bgStatus.Text = msg(7, bgAdded)
        frmOption.Close()
    End Sub

    Public Sub removingFiles(ByVal lblStatus As Label)
        Dim rows = lstFiles.SelectedIndices.Cast(Of Integer).OrderByDescending(Function(i) i).ToList
        For Each i In rows
            lstFiles.Items.RemoveAt(i)
        Next
        lblStatus.Text = msg(9, rows.Count)
        frmOption.Close()
    End Sub

    ''' <summary>Keeps only the listed files that pass the test.</summary>
    Private Sub keepFiles(ByVal lblStatus As Label, ByVal keep As Func(Of String, Boolean))
        For i = lstFiles.Items.Count - 1 To 0 Step -1
            If Not keep(lstFiles.Items(i).ToString) Then lstFiles.Items.RemoveAt(i)
        Next
        lblStatus.Text = msg(10, lstFiles.Items.Count)
    End Sub

    ''' <summary>
    ''' Keeps the files whose extension stands in the tag that frmOption.tagCheck builds, such as
    ''' ".doc/.docx/.docm/" or "*.txt/".
    ''' </summary>
    Public Sub filterListAsExtension(ByVal lblStatus As Label, ByVal tag As String)
        If tag = "" Then
            alert(msg(1))
        Else
            keepFiles(lblStatus, Function(f) Path.GetExtension(f) <> "" AndAlso tag.IndexOf(Path.GetExtension(f) & "/", StringComparison.OrdinalIgnoreCase) >= 0)
        End If
        frmOption.Close()
    End Sub

    ''' <summary>
    ''' Keeps the files whose name contains (or, without contains, does not contain) a digit or
    ''' the text, in any case.
    ''' </summary>
    Public Sub filterListAsFileName(ByVal lblStatus As Label, ByVal contains As Boolean, ByVal numbers As Boolean, ByVal text As String)
        If Not numbers AndAlso text = "" Then
            alert(msg(2))
        Else
            keepFiles(lblStatus, Function(f)
                                     Dim name = Path.GetFileName(f)
                                     Dim found = If(numbers, name.Any(AddressOf Char.IsDigit), name.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0)
                                     Return found = contains
                                 End Function)
        End If
        frmOption.Close()
    End Sub

    ''' <summary>The grid's rows that have a Find word, as {find, replace}.</summary>
    Private Function wordPairs() As List(Of String())
        Dim pairs As New List(Of String())
        For Each row As DataGridViewRow In dgvWords.Rows
            Dim find = Convert.ToString(row.Cells(0).Value)
            If find <> "" Then pairs.Add(New String() {find, Convert.ToString(row.Cells(1).Value)})
        Next
        Return pairs
    End Function

    ''' <summary>The lines of a UTF-8 text file, without the empty ones.</summary>
    Private Function readLines(ByVal file As String) As List(Of String)
        Return System.IO.File.ReadAllLines(file).Where(Function(l) l.Trim <> "").ToList
    End Function

    ''' <summary>Adds a row from a "find[tab]replace" line.</summary>
    Private Sub addPair(ByVal line As String, ByVal findOnly As Boolean)
        Dim pair = line.Split(ControlChars.Tab)
        dgvWords.Rows.Add(pair(0), If(findOnly OrElse pair.Length = 1, "", pair(1)))
    End Sub

    ''' <summary>
    ''' Loads a text file into the grid as the word-list panel says: Find words, Replace words for
    ''' the rows in order, or tab-separated pairs.
    ''' </summary>
    Public Sub addImportWordsList(ByVal lblStatus As Label)
        If ofdWordList.ShowDialog(Me) = DialogResult.OK Then
            Dim lines = readLines(ofdWordList.FileName)
            For row = 0 To lines.Count - 1
                If frmOption.optReplaceList.Checked Then
                    If dgvWords.Rows(row).IsNewRow Then dgvWords.Rows.Add()
                    dgvWords.Rows(row).Cells(1).Value = lines(row)
                ElseIf frmOption.optfindnreplacelist.Checked Then
                    addPair(lines(row), False)
                Else
                    dgvWords.Rows.Add(lines(row))
                End If
            Next
            lblStatus.Text = msg(19, lines.Count)
        End If
        frmOption.Hide()
    End Sub

    ''' <summary>Loads the pairs of an .awfr project, after the grid's rows or in their place.</summary>
    Public Sub importWords(ByVal lblStatus As Label, ByVal wordOnly As Boolean)
        If ofdProject.ShowDialog(Me) = DialogResult.OK Then
            Dim lines = readLines(ofdProject.FileName)
            If Not frmOption.chkAppendWords.Checked Then dgvWords.Rows.Clear()
            For Each line In lines
                addPair(line, wordOnly)
            Next
            lblStatus.Text = msg(19, lines.Count)
        End If
        frmOption.Hide()
    End Sub

    ''' <summary>Saves the grid's pairs to an .awfr project: one "find[tab]replace" a line, UTF-8.</summary>
    Public Sub exportWordsToAWFR()
        If sfdProject.ShowDialog(Me) = DialogResult.OK Then
            File.WriteAllLines(sfdProject.FileName, wordPairs().Select(Function(p) p(0) & ControlChars.Tab & p(1)))
        End If
        frmOption.Close()
    End Sub

    ''' <summary>
    ''' Where the new copy of a file goes: beside it or in the target folder, named with the suffix
    ''' before the extension.
    ''' </summary>
    Private Function targetPath(ByVal source As String) As String
        Dim folder = If(frmOption.sameFolder, Path.GetDirectoryName(source), frmOption.txtTargetFolder.Text)
        Return Path.Combine(folder, Path.GetFileNameWithoutExtension(source) & frmOption.txtSuffix.Text & Path.GetExtension(source))
    End Function

    ''' <summary>
    ''' Replaces every Find word of the grid in every listed file through Word, as the start panel
    ''' of frmOption says, and reports into its labels and bars.
    ''' </summary>
    Public Sub startSearchReplace(ByVal lblFiles As Label, ByVal lblWords As Label, ByVal pbFiles As ProgressBar, ByVal pbWords As ProgressBar, ByVal lblProgress As Label)
        Dim pairs = wordPairs()
        Dim written As Integer = 0
        Dim word As Object = Nothing
        pbFiles.Maximum = lstFiles.Items.Count
        pbWords.Maximum = pairs.Count
        Try
            word = CreateObject("Word.Application")
            For i = 0 To lstFiles.Items.Count - 1
                If GlobalVariables.stopProcess Then Exit For
                Dim source = lstFiles.Items(i).ToString
                lblFiles.Text = msg(20, i + 1, lstFiles.Items.Count)
                pbFiles.Value = i + 1
                lblProgress.Text = Path.GetFileName(source)
                Dim target = targetPath(source)
                Dim inPlace = String.Equals(target, source, StringComparison.OrdinalIgnoreCase)
                Dim note As String
                If Not inPlace AndAlso File.Exists(target) AndAlso Not frmOption.chkOverWrite.Checked Then
                    note = msg(16)
                Else
                    note = replaceInFile(word, source, target, inPlace, pairs, lblWords, pbWords, written)
                End If
                If frmOption.chkLogFile.Checked Then
                    File.AppendAllText(Path.Combine(Path.GetDirectoryName(target), "FindReplace.log"), source & ": " & note & Environment.NewLine)
                End If
                Application.DoEvents()
            Next
        Catch ex As Exception
            alert(msg(18, ex.Message))
        Finally
            If word IsNot Nothing Then word.Quit()
        End Try
        alert(msg(6, written))
        frmOption.Close()
    End Sub

    ''' <summary>
    ''' Opens one file in Word, replaces each pair in its content and saves it (inPlace) or saves it
    ''' as target, counting it in written. Returns the line for the log.
    ''' </summary>
    Private Function replaceInFile(ByVal word As Object, ByVal source As String, ByVal target As String, ByVal inPlace As Boolean, ByVal pairs As List(Of String()), ByVal lblWords As Label, ByVal pbWords As ProgressBar, ByRef written As Integer) As String
        Dim doc As Object
        Try
            If frmOption.chkSkipPassFiles.Checked Then
                ' A dummy password makes a protected file fail to open instead of asking for one.
                doc = word.Documents.Open(source, False, False, False, "#")
            Else
                doc = word.Documents.Open(source)
            End If
        Catch ex As Exception
            Return msg(17, ex.Message)
        End Try
        Try
            Dim replaced As New List(Of String)
            For j = 0 To pairs.Count - 1
                lblWords.Text = msg(21, j + 1, pairs.Count)
                pbWords.Value = j + 1
                ' FindText, MatchCase, MatchWholeWord, MatchWildcards, MatchSoundsLike,
                ' MatchAllWordForms, Forward, Wrap (wdFindContinue), Format, ReplaceWith, Replace (wdReplaceAll)
                If doc.Content.Find.Execute(pairs(j)(0), True, False, False, False, False, True, 1, False, pairs(j)(1), 2) Then
                    replaced.Add(pairs(j)(0))
                End If
                Application.DoEvents()
            Next
            If frmOption.chkClearHighlights.Checked Then doc.Content.HighlightColorIndex = 0
            If inPlace Then
                doc.Save()
            Else
                doc.SaveAs(target)
            End If
            written += 1
            Return If(replaced.Count = 0, msg(15), msg(14, String.Join(", ", replaced)))
        Catch ex As Exception
            Return msg(18, ex.Message)
        Finally
            doc.Close(False)
        End Try
    End Function

End Class
