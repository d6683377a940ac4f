''' <summary>
''' Tests loading, exporting and importing the word grid through the option window, which the main
''' window opens as a dialog. Each action then opens a file dialog that the harness fills with a
''' path. Replies are queued before the click because both windows are modal.
''' </summary>
Public Class WordListTests
    ''' <summary>The grid's rows as "find|replace".</summary>
    Private Shared Function grid() As String()
        ' Skips the grid's new-row placeholder. Empty cells format as nothing, so a pair with no
        ' replacement reads as "cat|".
        Return Main.dgvWords.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) $"{r.Cells(0).Value}|{r.Cells(1).Value}").ToArray
    End Function

    Private Shared Function textFile(ByVal ParamArray lines As String()) As String
        Dim file = Path.Combine(Ui.NewFolder(), "list.txt")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>Opens a panel with its main-window button, acts on it and picks the file in its dialog.</summary>
    Private Shared Sub throughPanel(ByVal button As Button, ByVal act As Action(Of frmOption), ByVal file As String)
        ' Order matters here: the option window opens first, and the file dialog opens only from
        ' within its action.
        Ui.Answer(Ui.OnOptions(act), Ui.PickFile(file))
        button.PerformClick()
        Assert.False(Options.Visible)
    End Sub

    Private Shared Sub loadList(ByVal kind As Func(Of frmOption, RadioButton), ByVal file As String)
        throughPanel(Main.btnLoadWords, Sub(o)
                                            kind(o).Checked = True
                                            o.btnOpenWordList.PerformClick()
                                        End Sub, file)
    End Sub

    <Fact>
    Sub LoadWordListFillsFindWordsReplaceWordsOrPairs()
        Ui.Run(Sub()
                   ' The blank line is skipped, so the find list gives rows cat and mat.
                   loadList(Function(o) o.optFindList, textFile("cat", "", "mat"))
                   ' Replace words fill the existing rows in order (dog, then rug). The
                   ' whitespace-only line is skipped, and the surplus hat starts a new row with an
                   ' empty find.
                   loadList(Function(o) o.optReplaceList, textFile("dog", "rug", " ", "hat"))
                   ' Tab-separated pairs are appended after the existing rows. A line without a
                   ' tab, such as sky, becomes a find with no replacement.
                   loadList(Function(o) o.optfindnreplacelist, textFile("sun" & vbTab & "moon", "", "sky"))
                   ' Nothing cancels the file dialog, which must leave the grid unchanged.
                   loadList(Function(o) o.optFindList, Nothing)
                   Assert.Equal({"cat|dog", "mat|rug", "|hat", "sun|moon", "sky|"}, grid())
               End Sub)
    End Sub

    Private Shared Sub import(ByVal file As String, ByVal wordOnly As Boolean, ByVal append As Boolean)
        throughPanel(Main.btnImportWords, Sub(o)
                                              o.optWordOnly.Checked = wordOnly
                                              o.optWordAll.Checked = Not wordOnly
                                              o.chkAppendWords.Checked = append
                                              o.btnImportWords.PerformClick()
                                          End Sub, file)
    End Sub

    <Fact>
    Sub ExportedProjectImportsBackWordsOnlyOrBothAppendedOrNot()
        Ui.Run(Sub()
                   Dim file = Path.Combine(Ui.NewFolder(), "words.awfr")
                   For Each pair In {"cat|dog", "|lost", "mat|", "sun|moon"}
                       Main.dgvWords.Rows.Add(pair.Split("|"c))
                   Next
                   Ui.Answer(Ui.PickFile(file))
                   Main.btnExportWords.PerformClick()
                   ' The row with an empty find is not exported, while an empty replacement still
                   ' writes its tab.
                   Assert.Equal({"cat" & vbTab & "dog", "mat" & vbTab, "sun" & vbTab & "moon"}, IO.File.ReadAllLines(file))
                   ' A words-only import drops the replacements and, without append, replaces the
                   ' grid. Append adds the pairs after the existing rows.
                   import(file, True, False)
                   Assert.Equal({"cat|", "mat|", "sun|"}, grid())
                   import(file, False, True)
                   Assert.Equal({"cat|", "mat|", "sun|", "cat|dog", "mat|", "sun|moon"}, grid())
                   import(file, False, False)
                   Assert.Equal({"cat|dog", "mat|", "sun|moon"}, grid())
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub ExportWithoutFindWordsSaysSoAndOpensNothing()
        Ui.Run(Sub()
                   Main.dgvWords.Rows.Add("", "dog")
                   ' No dialog reply is queued, so a file dialog opening here would go unanswered
                   ' and the run would time out.
                   Main.btnExportWords.PerformClick()
                   Assert.Equal({Main.msg(3)}, Ui.Messages)
               End Sub)
    End Sub
End Class
