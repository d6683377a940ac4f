''' <summary>
''' Opens each frmOption panel from its main-window button and checks the shown panel's layout, and
''' that its cancel button hides the window and re-enables the main one. Each case string names,
''' separated by spaces, the main button, the panel and the panel's cancel button.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Each panel button opens the option window on its own panel, laid out inside the window
    ''' and alone in view, and Cancel closes it and gives the main window back.
    ''' </summary>
    <Fact>
    Sub EachPanelButtonOpensItsPanelAndCancelClosesIt()
        Ui.Run(Sub()
                   ' One file and one word pair are added first, because Start shows a message and
                   ' opens nothing while either list is empty.
                   Main.lstFiles.Items.Add("a.txt")
                   Main.dgvWords.Rows.Add("cat", "dog")
                   For Each c In {"btnAddFolder panelSearchDir btnCancelSer", "btnLoadWords panelLoadWords btnCancelLoad",
                                  "btnImportWords panelImport btnCancelImport", "btnFilterExt panelFilterExt btnCancelFilter",
                                  "btnFilterName panelFilterName btnCancelFilter", "btnStart panelProcess cmdCancel"}
                       Dim names = c.Split(" "c)
                       Dim shown As Panel = Nothing
                       Ui.Answer(Ui.OnOptions(Sub(o)
                                                  shown = CType(o.Controls.Find(names(1), True)(0), Panel)
                                                  ' A panel nested in another is checked through its
                                                  ' outer container. That container must sit at (2,2),
                                                  ' fit the client area and be the only visible
                                                  ' control, with the inner panel frontmost (child
                                                  ' index 0).
                                                  Dim outer = If(shown.Parent Is o, shown, shown.Parent)
                                                  Assert.Equal(New Point(2, 2), outer.Location)
                                                  Assert.True(o.ClientRectangle.Contains(outer.Bounds), names(0))
                                                  Assert.Equal({outer}, o.Controls.Cast(Of Control).Where(Function(p) p.Visible))
                                                  If outer IsNot shown Then Assert.Equal(0, outer.Controls.GetChildIndex(shown))
                                                  For Each child As Control In shown.Controls
                                                      Assert.True(shown.ClientRectangle.Contains(child.Bounds), child.Name & child.Bounds.ToString & shown.ClientRectangle.ToString)
                                                  Next
                                                  CType(o.Controls.Find(names(2), True)(0), Button).PerformClick()
                                              End Sub))
                       Main.Controls(names(0)).Select()
                       CType(Main.Controls(names(0)), Button).PerformClick()
                       Assert.NotNull(shown)
                       ' showOption sets Enabled back to True after ShowDialog returns, which is
                       ' what the last check relies on.
                       Assert.False(Options.Visible)
                       Assert.True(Main.Enabled)
                   Next
               End Sub)
    End Sub
End Class
