''' <summary>
''' Drives the main window's file-list buttons (Add folder, Add files, Remove and both filters)
''' through frmOption, then checks the resulting list, the messages shown and the option window's
''' state. In addFolder and filter, the option-window actions (set fields, then press the panel's
''' action button) are handed over before the main button is clicked, because showOption opens
''' frmOption as a modal dialog. Settings made on the option window in one call carry over to the
''' next call within a test, so the expected lists depend on the order of the calls.
''' </summary>
Public Class FileListTests
    ''' <summary>
    ''' Puts the folder in the option window's label, lets choose set the scope and the type boxes,
    ''' then presses Load files.
    ''' </summary>
    Private Shared Sub addFolder(ByVal folder As String, ByVal choose As Action(Of frmOption))
        Ui.Answer(Ui.OnOptions(Sub(o)
                                   o.lblSelectedDir.Text = folder
                                   choose(o)
                                   o.btnLoadFiles.PerformClick()
                               End Sub))
        Main.btnAddFolder.PerformClick()
    End Sub

    <Fact>
    Sub AddFolderListsTheCheckedTypesOnceEach()
        Ui.Run(Sub()
                   Dim folder = Ui.NewFolder("a1.doc", "b.docx", "c2.rtf", "d.txt", "e.png", "sub/f.docx", "sub/g.rtf")
                   ' B.DOCX is listed beforehand in upper case. addFile uses FindStringExact,
                   ' which ignores case, so b.docx from the folder is never added a second time.
                   Main.lstFiles.Items.Add(Path.Combine(folder, "B.DOCX"))
                   addFolder(folder, Sub(o)
                                         o.optNativeDirectory.Checked = True
                                         o.chkRtf.Checked = True
                                     End Sub)
                   ' The preset row stays first. The rows added afterwards are sorted before
                   ' comparing, because Directory.GetFiles returns them in no fixed order.
                   ' TopDirectoryOnly keeps both sub files out.
                   Assert.Equal({"B.DOCX", "a1.doc", "c2.rtf"}, Ui.Listed.Take(1).Concat(Ui.Listed.Skip(1).OrderBy(Function(n) n)))
                   ' The RTF box stays checked from the previous call, so all-directories scope
                   ' brings in d.txt and sub/g.rtf. a1.doc and c2.rtf are already listed and are
                   ' not added again.
                   addFolder(folder, Sub(o)
                                         o.optAllDirectories.Checked = True
                                         o.chkDoc.Checked = False
                                         o.chkTXT.Checked = True
                                     End Sub)
                   Assert.Equal({"B.DOCX", "a1.doc", "c2.rtf", "d.txt", "g.rtf"}, Ui.Listed.Take(1).Concat(Ui.Listed.Skip(1).OrderBy(Function(n) n)))
                   ' Scope is still all directories. With RTF and TXT cleared, sub/f.docx is the
                   ' only new match, so it is appended last.
                   addFolder(folder, Sub(o)
                                         o.chkRtf.Checked = False
                                         o.chkTXT.Checked = False
                                     End Sub)
                   Assert.Equal("f.docx", Ui.Listed.Last)
                   ' No folder was missing or unreadable, so neither message 70 nor message 18
                   ' appeared.
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub CancelledFolderChoiceWarnsAndKeepsTheFolder()
        Ui.Run(Sub()
                   ' Change folder gets a file picker that returns Nothing. The label is read
                   ' afterwards, and the expected "/kept" shows that a cancelled choice leaves it
                   ' as it was.
                   Dim kept As String = Nothing
                   Ui.Answer(Ui.OnOptions(Sub(o)
                                              o.lblSelectedDir.Text = "/kept"
                                              o.btnChangeFolder.PerformClick()
                                              kept = o.lblSelectedDir.Text
                                              o.btnCancelSer.PerformClick()
                                          End Sub), Ui.PickFile(Nothing))
                   Main.btnAddFolder.PerformClick()
                   Assert.Equal("/kept", kept)
                   ' The only message is number 70, the text loadAndSearchFiles uses when the
                   ' folder does not exist.
                   Assert.Equal({Main.msg(70)}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub AddFilesAddsThePickedFilesNotListedYet()
        Ui.Run(Sub()
                   Dim folder = Ui.NewFolder("a.doc", "b.rtf")
                   ' a.doc is listed before the pick, so addFile skips it and only b.rtf is new.
                   Main.lstFiles.Items.Add(Path.Combine(folder, "a.doc"))
                   Ui.Answer(Ui.PickFile($"""{Path.Combine(folder, "a.doc")}"" ""{Path.Combine(folder, "b.rtf")}"""))
                   Main.btnAddFiles.PerformClick()
                   Assert.Equal({"a.doc", "b.rtf"}, Ui.Listed)
                   ' bgwAddFiles_RunWorkerCompleted closes frmOption after the last reported file,
                   ' so the window is no longer visible.
                   Assert.False(Options.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub RemoveDropsOnlyTheSelectedRowsAndNeedsASelection()
        Ui.Run(Sub()
                   Main.lstFiles.Items.AddRange({"a", "b", "c", "d"})
                   ' With no row selected, Remove shows message 0 and opens nothing.
                   Main.btnRemove.PerformClick()
                   Assert.Equal({Main.msg(0)}, Ui.Messages)
                   ' Rows 2 and 0 are selected out of order. removingFiles removes them from the
                   ' highest index down, so index 0 still points at "a" when it is reached,
                   ' leaving b and d.
                   Main.lstFiles.SetSelected(2, True)
                   Main.lstFiles.SetSelected(0, True)
                   Main.btnRemove.PerformClick()
                   Assert.Equal({"b", "d"}, Ui.Listed)
               End Sub)
    End Sub

    ''' <summary>
    ''' choose sets up the filter panel, then Filter File List is pressed, for whichever main-window
    ''' button is passed in.
    ''' </summary>
    Private Shared Sub filter(ByVal button As Button, ByVal choose As Action(Of frmOption))
        Ui.Answer(Ui.OnOptions(Sub(o)
                                   choose(o)
                                   o.btnFilterFileList.PerformClick()
                               End Sub))
        button.PerformClick()
    End Sub

    <Fact>
    Sub FilterByTypeKeepsTheCheckedExtensionsInAnyCase()
        Ui.Run(Sub()
                   ' "/d/doc" has no extension, so the extension test drops it whatever is
                   ' checked. h.png matches no box.
                   Main.lstFiles.Items.AddRange({"/d/a.doc", "/d/B.DOCX", "/d/c.docm", "/d/e.dotx", "/d/f.rtf", "/d/g.TXT", "/d/h.png", "/d/doc"})
                   filter(Main.btnFilterExt, Sub(o)
                                                 ' The extensions are matched ignoring case, so .DOCX
                                                 ' and .TXT stay. c.docm, e.dotx, f.rtf, h.png and
                                                 ' /d/doc are dropped.
                                                 o.chkListDocm.Checked = False
                                                 o.chkListTxt.Checked = True
                                             End Sub)
                   Assert.Equal({"a.doc", "B.DOCX", "g.TXT"}, Ui.Listed)
                   filter(Main.btnFilterExt, Sub(o)
                                                 ' Clearing the remaining boxes leaves an empty tag,
                                                 ' so message 1 is shown and the list is left
                                                 ' untouched.
                                                 For Each box In {o.chkListDoc, o.chkListDocx, o.chkListTxt}
                                                     box.Checked = False
                                                 Next
                                             End Sub)
                   Assert.Equal({"a.doc", "B.DOCX", "g.TXT"}, Ui.Listed)
                   Assert.Equal({Main.msg(1)}, Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Sub FilterByNameKeepsNamesWithOrWithoutADigitOrText()
        Ui.Run(Sub()
                   ' "/2020/plan.doc" has a digit only in its folder. The test looks at the file
                   ' name alone, so this row goes in the first pass.
                   Main.lstFiles.Items.AddRange({"/2020/plan.doc", "/d/Plan2.doc", "/d/Report.rtf", "/d/memo7.txt"})
                   filter(Main.btnFilterName, Sub(o) o.optContains.Checked = True)
                   Assert.Equal({"Plan2.doc", "memo7.txt"}, Ui.Listed)
                   ' Custom text "PLAN" is searched for in any case, so Plan2.doc goes with Not
                   ' contains and memo7.txt stays.
                   filter(Main.btnFilterName, Sub(o)
                                                  o.optNotContains.Checked = True
                                                  o.chkCustomText.Checked = True
                                                  o.txtCustomText.Text = "PLAN"
                                              End Sub)
                   Assert.Equal({"memo7.txt"}, Ui.Listed)
                   ' Empty text with the digit test off gives message 2 and leaves the list as it
                   ' was.
                   filter(Main.btnFilterName, Sub(o) o.txtCustomText.Text = "")
                   Assert.Equal({"memo7.txt"}, Ui.Listed)
                   Assert.Equal({Main.msg(2)}, Ui.Messages)
               End Sub)
    End Sub
End Class
