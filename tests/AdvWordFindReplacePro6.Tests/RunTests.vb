Imports System.IO.Compression

''' <summary>
''' Drives whole runs of the Start button through the shared UI harness on real temporary files. It
''' checks the written outputs, the FindReplace.log lines and the message boxes. The start helper
''' fills the file list and word grid, queues a reply that sets up the option window and presses its
''' process button, then clicks Start. The option reply must be queued first because the option
''' window is the first modal window to open. Replies queued after it answer later dialogs.
''' </summary>
Public Class RunTests
    Private Const Text = "The cat sat on the mat with a hat."

    ''' <summary>
    ''' Builds a minimal zip holding only word/document.xml with one yellow-highlighted run. The
    ''' body goes in unescaped, so callers write entities such as &amp;amp; themselves.
    ''' </summary>
    Private Shared Function docx(ByVal file As String, ByVal body As String) As String
        Using zip = ZipFile.Open(file, ZipArchiveMode.Create), w As New StreamWriter(zip.CreateEntry("word/document.xml").Open())
            w.Write("<w:document><w:body><w:p><w:r><w:rPr><w:highlight w:val=""yellow""/></w:rPr><w:t>" & body & "</w:t></w:r></w:p></w:body></w:document>")
        End Using
        Return file
    End Function

    Private Shared Function documentXml(ByVal file As String) As String
        Using zip = ZipFile.OpenRead(file), r As New StreamReader(zip.GetEntry("word/document.xml").Open())
            Return r.ReadToEnd()
        End Using
    End Function

    ''' <summary>Lists the files and the pairs, and runs Start from the start panel as choose sets it.</summary>
    Private Shared Sub start(ByVal files As String(), ByVal choose As Action(Of frmOption), ParamArray more As Ui.Reply())
        Main.lstFiles.Items.AddRange(files)
        ' Each pair tests a rule: the empty find must be skipped, par must not touch the RTF \par
        ' control word, amp must not touch the &amp; entity, and câp checks non-ASCII output.
        For Each pair In {"cat|dog", "|x", "mat|rug", "hat|câp", "par|section", "amp|and"}
            Main.dgvWords.Rows.Add(pair.Split("|"c))
        Next
        Ui.Answer(Ui.OnOptions(Sub(o)
                                   choose(o)
                                   o.cmdProcess.PerformClick()
                               End Sub))
        Ui.Answer(more)
        Main.btnStart.PerformClick()
        Assert.False(Options.Visible)
    End Sub

    <Fact>
    Sub StartReplacesEveryPairInEachFileAndLogsEachFile()
        Ui.Run(Sub()
                   Dim folder = Ui.NewFolder(), out = Ui.NewFolder()
                   File.WriteAllText(Path.Combine(folder, "note.txt"), Text)
                   File.WriteAllText(Path.Combine(folder, "letter.rtf"), "{\rtf1\ansi " & Text & "\par}")
                   File.WriteAllText(Path.Combine(folder, "locked.docx"), "encrypted, not a zip")
                   File.WriteAllText(Path.Combine(folder, "old.doc"), "binary")
                   File.WriteAllBytes(Path.Combine(folder, "ansi.txt"), {&H63, &H61, &H74, &HE9})
                   Dim files = {"note.txt", "letter.rtf", "report.docx", "locked.docx", "old.doc", "ansi.txt"}.Select(Function(n) Path.Combine(folder, n)).ToArray
                   docx(files(2), Text & " A&amp;B")
                   start(files, Sub(o)
                                    o.txtTargetFolder.Text = out
                                    o.chkClearHighlights.Checked = True
                                End Sub)
                   Const replaced = "The dog sat on the rug with a câp."
                   ' The suffix box is left as the new option window has it, which gives names
                   ' such as noteWSR.txt in the target folder.
                   Assert.Equal(replaced, File.ReadAllText(Path.Combine(out, "noteWSR.txt")))
                   Assert.Equal("{\rtf1\ansi The dog sat on the rug with a c\u226?p.\par}", File.ReadAllText(Path.Combine(out, "letterWSR.rtf")))
                   Dim xml = documentXml(Path.Combine(out, "reportWSR.docx"))
                   ' The &amp; entity survives, so the amp|and pair did not alter the markup.
                   ' chkClearHighlights removed the yellow highlight.
                   Assert.Contains("<w:t>" & replaced & " A&amp;B</w:t>", xml)
                   Assert.DoesNotContain("highlight", xml)
                   Assert.Equal({"letterWSR.rtf", "noteWSR.txt", "reportWSR.docx", "FindReplace.log"}.OrderBy(Function(n) n), Directory.GetFiles(out).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                   Dim log = File.ReadAllLines(Path.Combine(out, "FindReplace.log"))
                   ' The log has one line per listed file, in list order, each written as the
                   ' path, then ": ", then a message.
                   Assert.Equal(files, log.Select(Function(l) l.Substring(0, l.IndexOf(": "))))
                   ' msg(14) names the find words met in the file, in grid order: cat, mat and
                   ' hat, but not the unmatched par and amp.
                   Assert.Equal(files(0) & ": " & Main.msg(14, "cat, mat, hat"), log(0))
                   ' locked.docx, old.doc and ansi.txt each fail, get a msg(17) log line, and
                   ' write no output.
                   Assert.StartsWith(files(3) & ": " & Main.msg(17, ""), log(3))
                   Assert.StartsWith(files(4) & ": " & Main.msg(17, ""), log(4))
                   Assert.StartsWith(files(5) & ": " & Main.msg(17, ""), log(5))
                   Assert.Equal({Main.msg(6, 3)}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub OutputGoesToTheTargetOrSameFolderWithTheSuffixAndOverwritesOnlyWhenAsked()
        Ui.Run(Sub()
                   Dim folder = Ui.NewFolder(), out = Ui.NewFolder()
                   Dim source = Path.Combine(folder, "a.txt"), made = Path.Combine(out, "a.txt")
                   File.WriteAllText(source, "cat")
                   ' The target already holds a.txt, so with no suffix the output name collides.
                   ' With overwrite off, the old file stays and msg(16) is logged.
                   File.WriteAllText(made, "old")
                   start({source}, Sub(o)
                                       o.txtTargetFolder.Text = out
                                       o.chkSuffix.Checked = False
                                       o.chkOverWrite.Checked = False
                                   End Sub)
                   Assert.Equal("old", File.ReadAllText(made))
                   Assert.Equal({source & ": " & Main.msg(16)}, File.ReadAllLines(Path.Combine(out, "FindReplace.log")))
                   ' start adds to the list and the grid, so both are cleared before each new run.
                   Main.lstFiles.Items.Clear()
                   Main.dgvWords.Rows.Clear()
                   start({source}, Sub(o)
                                       o.txtTargetFolder.Text = out
                                       ' chkSuffix is not set here, yet the output lands in a.txt,
                                       ' because the option window keeps its settings from the
                                       ' earlier run within the same Ui.Run.
                                       o.chkOverWrite.Checked = True
                                   End Sub)
                   Assert.Equal("dog", File.ReadAllText(made))
                   Main.lstFiles.Items.Clear()
                   Main.dgvWords.Rows.Clear()
                   start({source}, Sub(o)
                                       o.chkSameFolder.Checked = True
                                       o.chkSuffix.Checked = True
                                       o.txtSuffix.Text = "X"
                                   End Sub)
                   ' Same folder with suffix X writes aX.txt beside the source and leaves the
                   ' source as it was.
                   Assert.Equal("dog", File.ReadAllText(Path.Combine(folder, "aX.txt")))
                   Assert.Equal("cat", File.ReadAllText(source))
                   Main.lstFiles.Items.Clear()
                   Main.dgvWords.Rows.Clear()
                   ' Same folder and overwrite are still on from the earlier runs, so without a
                   ' suffix the source itself is replaced.
                   start({source}, Sub(o) o.chkSuffix.Checked = False)
                   Assert.Equal("dog", File.ReadAllText(source))
                   Assert.Equal({Main.msg(6, 0), Main.msg(6, 1), Main.msg(6, 1), Main.msg(6, 1)}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub StopConfirmedEndsTheRunAfterTheCurrentFile()
        Ui.Run(Sub()
                   Dim folder = Ui.NewFolder("a.txt", "b.txt", "c.txt"), out = Ui.NewFolder()
                   start(Directory.GetFiles(folder).OrderBy(Function(f) f).ToArray,
                         Sub(o)
                             o.txtTargetFolder.Text = out
                             ' Each progress update posts a click on cmdStop, found by name among
                             ' the nested controls, so the stop request arrives while the first
                             ' file is being processed.
                             AddHandler o.lblProgress.TextChanged, Sub() o.BeginInvoke(Sub() CType(o.Controls.Find("cmdStop", True)(0), Button).PerformClick())
                         End Sub, Ui.ClickMessage(Main.msg(64)))
                   Assert.Equal({"aWSR.txt", "FindReplace.log"}, Directory.GetFiles(out).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                   Assert.Equal({Main.msg(75), Main.msg(6, 1)}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub StartNeedsFilesAndFindWords()
        Ui.Run(Sub()
                   Main.btnStart.PerformClick()
                   Main.lstFiles.Items.Add("a.txt")
                   Main.dgvWords.Rows.Add("", "dog")
                   Main.btnStart.PerformClick()
                   ' An empty file list gives msg(4). A row whose find cell is empty does not
                   ' count as a find word, which gives msg(5).
                   Assert.Equal({Main.msg(4), Main.msg(5)}, Ui.Messages)
               End Sub)
    End Sub
End Class
