' A single dialog serves several tasks: it reads GlobalVariables.panelOption on load, moves the
' matching panel to the top-left corner, resizes the window and hides the other panels. Its
' buttons then call frmMain routines and pass in this form's labels and progress bars so frmMain
' can show status on them. Pause and stop go through the shared GlobalVariables.pauseProcess and
' stopProcess flags. Extension filters are built into Me.Tag before the frmMain call that needs
' them. Captions and messages are taken by index from frmMain.lstAlertBox.
Imports System.IO
Public Class frmOption
    ''' <summary>
    ''' Shared, so it can be read without a form instance; the two folder checkbox handlers below
    ''' keep it equal to chkSameFolder.Checked.
    ''' </summary>
    Public Shared sameFolder As Boolean = False
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This has no Handles clause; it sends the action through cmdCancel so that the closing logic
    ''' stays in one handler.
    ''' </summary>
    Private Sub btnCloseFields_Click(sender As Object, e As EventArgs)
        cmdCancel.PerformClick()
    End Sub

    ''' <summary>
    ''' Clearing the stop flag and re-enabling cmdStop on every load means a stop request from an
    ''' earlier run cannot cancel the next one.
    ''' </summary>
    Private Sub frmOption_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmdStop.Enabled = True
        GlobalVariables.stopProcess = False
        ' The form is made visible before the Select because some cases call frmMain work directly
        ' from inside Load, and that work reports status on this form's labels.
        Me.Visible = True
        ' Each case places one panel at (2,2), sets the window size, and uses hidePnl and showPnl
        ' so only that panel stays visible; an unknown option only centres the form.
        Select Case GlobalVariables.panelOption 'Change panel to be displayed
            Case "loadProjectWords"
                panelImport.Location = New System.Drawing.Point(2, 2)
                panelImport.BringToFront()
                Me.Text = frmMain.lstAlertBox.Items(68).ToString
                Me.Width = 400
                Me.Height = 151
                ControlBox = True
                hidePnl(New Panel() {panelLoadWords, panelSearchDir, panelProcessing, panelFilter, panelProcess, panelFilterName})
                showPnl(panelImport)
            Case "loadWords"
                panelLoadWords.Location = New System.Drawing.Point(2, 2)
                panelLoadWords.BringToFront()
                Me.Text = frmMain.lstAlertBox.Items(69).ToString
                Me.Width = 400
                Me.Height = 151
                ControlBox = True
                hidePnl(New Panel() {panelImport, panelSearchDir, panelProcessing, panelFilter, panelProcess, panelFilterName})
                showPnl(panelLoadWords)
            Case "folderOption"
                panelSearchDir.Location = New System.Drawing.Point(2, 2)
                panelSearchDir.BringToFront()
                Me.Width = 400
                Me.Height = 250
                ControlBox = True
                hidePnl(New Panel() {panelImport, panelLoadWords, panelProcessing, panelFilter, panelProcess, panelFilterName})
                showPnl(panelSearchDir)
            Case "progressFiles"
                panelProcessing.Location = New System.Drawing.Point(2, 2)
                panelProcessing.BringToFront()
                Me.Width = 400
                Me.Height = 175
                lblStatusPro.BringToFront()
                ' The processing panel and its status label are brought to the front before this
                ' call, so they are on top while frmMain writes status to lblStatusPro.
                frmMain.loadFilesViaBG(lblStatusPro)
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelFilter, panelProcess, panelFilterName})
                showPnl(panelProcessing)
            Case "export"
                Me.Text = frmMain.lstAlertBox.Items(77).ToString
                panelProcessing.Location = New System.Drawing.Point(2, 2)
                panelProcessing.BringToFront()
                Me.Width = 400
                Me.Height = 151
                Me.StartPosition = FormStartPosition.CenterParent
                frmMain.exportWordsToAWFR()
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelFilter, panelProcess, panelFilterName})
                showPnl(panelProcessing)
            Case "removingFiles"
                panelProcessing.Location = New System.Drawing.Point(2, 2)
                panelProcessing.BringToFront()
                Me.Width = 400
                Me.Height = 151
                lblStatusPro.BringToFront()
                frmMain.removingFiles(Me.lblStatusPro)
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelFilter, panelProcess, panelFilterName})
                showPnl(panelProcessing)
            Case "filteringListExt"
                panelFilter.Location = New System.Drawing.Point(2, 2)
                panelFilter.BringToFront()
                Me.Text = frmMain.lstAlertBox.Items(78).ToString
                Me.Width = 400
                Me.Height = 151
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelProcessing, panelProcess}) 'hide unrequired panel
                showPnl(panelFilter) 'show filter panel
                ' The filter panel holds both sub-panels; the extension case brings panelFilterExt
                ' to the front, and the name case does the same with panelFilterName.
                panelFilterExt.BringToFront()
                panelFilterExt.Visible = True
            Case "filteringListFM"
                panelFilter.Location = New System.Drawing.Point(2, 2)
                panelFilter.BringToFront()
                Me.Text = frmMain.lstAlertBox.Items(78).ToString
                Me.Width = 400
                Me.Height = 160
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelProcessing, panelProcess}) 'hide unrequired panel
                showPnl(panelFilter) 'show filter panel
                panelFilterName.BringToFront()
                panelFilterName.Visible = True
            ' An empty option closes the form straight away, so nothing is shown.
            Case ""
                Me.Close()
            Case "start"
                panelProcess.Location = New System.Drawing.Point(2, 2)
                panelProcess.BringToFront()
                ' The target folder starts at the current user's Desktop until the user picks
                ' another folder.
                txtTargetFolder.Text = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                Me.Text = frmMain.lstAlertBox.Items(74).ToString
                Me.Width = 400
                Me.Height = 362
                ControlBox = True
                hidePnl(New Panel() {panelImport, panelLoadWords, panelSearchDir, panelProcessing, panelFilter, panelFilterName})
                showPnl(panelProcess)
        End Select
        ' Centring comes after the case has set the size, so the position uses the final width and
        ' height.
        Me.CenterToParent()
    End Sub
    ''' <summary>
    ''' Only Visible is changed here; the location and z-order of the hidden panels stay as they
    ''' were.
    ''' </summary>
    Private Sub hidePnl(ByVal pnlList As Panel())
        For Each CP As Panel In pnlList
            CP.Visible = False
        Next CP
    End Sub
    Private Sub showPnl(ByVal pnl As Panel)
        pnl.BringToFront()
        pnl.Visible = True
    End Sub
    ''' <summary>
    ''' The dialog result is ignored: a cancelled dialog leaves SelectedPath empty, so the earlier
    ''' text is kept, and the warning appears only if the box is still empty.
    ''' </summary>
    Private Sub cmdTargetFolder_Click(sender As Object, e As EventArgs) Handles cmdTargetFolder.Click
        Dim FolderDlg As New FolderBrowserDialog
        FolderDlg.Description = frmMain.lstAlertBox.Items(76).ToString
        FolderDlg.ShowDialog() 'open folder dialog
        If FolderDlg.SelectedPath <> "" Then
            txtTargetFolder.Text = FolderDlg.SelectedPath
        End If
        If txtTargetFolder.Text = "" Then
            frmMain.Nobugz.PatchMsgBox(New String() {frmMain.lstAlertBox.Items(67).ToString}) 'correct msgbox position
            MsgBox(frmMain.lstAlertBox.Items(70), , frmMain.lstAlertBox.Items(71))
        End If
    End Sub

    ''' <summary>
    ''' chkTargetFolder and chkSameFolder are kept opposite; setting chkSameFolder.Checked here
    ''' raises its CheckedChanged handler, which then enables or disables the target-folder
    ''' controls.
    ''' </summary>
    Private Sub chkTargetFolder_Click(sender As Object, e As EventArgs) Handles chkTargetFolder.Click
        If chkTargetFolder.Checked = True Then 'control other check box
            chkSameFolder.Checked = False
            sameFolder = False
        Else
            sameFolder = True
            chkSameFolder.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking same-folder disables the target folder, its button and overwrite, and clears
    ''' overwrite; unchecking re-checks target folder and overwrite and enables them again.
    ''' </summary>
    Private Sub chkSameFolder_CheckedChanged(sender As Object, e As EventArgs) Handles chkSameFolder.CheckedChanged
        If chkSameFolder.Checked = True Then 'control other check box
            chkTargetFolder.Checked = False
            cmdTargetFolder.Enabled = False
            chkOverWrite.Enabled = False
            txtTargetFolder.Enabled = False
            chkOverWrite.Checked = False
            sameFolder = True
        Else
            sameFolder = False
            chkTargetFolder.Checked = True
            chkOverWrite.Checked = True
            cmdTargetFolder.Enabled = True
            chkOverWrite.Enabled = True
            txtTargetFolder.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The panel switches to processing first, then the labels and both progress bars are passed to
    ''' startSearchReplace; lblProgress is hidden again only after that call returns.
    ''' </summary>
    Private Sub cmdProcess_Click(sender As Object, e As EventArgs) Handles cmdProcess.Click
        lblProgress.Visible = True
        callProcessPanel(frmMain.lstAlertBox.Items(33).ToString) 'start processing words
        lblStatusPro.SendToBack()
        frmMain.startSearchReplace(lblFiles, lblWords, pbFiles, pbWords, lblProgress)
        lblProgress.Visible = False
    End Sub


    ''' <summary>
    ''' On Yes, pauseProcess is cleared so a waiting pause loop can finish, stopProcess is raised,
    ''' and cmdStop is disabled. The pause loop also checks the disabled cmdStop.
    ''' </summary>
    Private Sub cmdStop_Click(sender As Object, e As EventArgs) Handles cmdStop.Click
        frmMain.Nobugz.PatchMsgBox(New String() {frmMain.lstAlertBox.Items(64).ToString, frmMain.lstAlertBox.Items(65).ToString}) 'correct msgbox position
        If MsgBox(frmMain.lstAlertBox.Items(75), MsgBoxStyle.YesNo, frmMain.lstAlertBox.Items(71)) = MsgBoxResult.Yes Then 'open message box
            GlobalVariables.pauseProcess = False
            cmdPause.BringToFront()
            GlobalVariables.stopProcess = True
            lblStatusPro.BringToFront()
            lblStatusPro.Text = frmMain.lstAlertBox.Items(72).ToString
            cmdStop.Enabled = False
        End If
        ' DoEvents runs whether the answer is Yes or No, so pending UI messages are handled before
        ' control returns to any running loop.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' This handler does not return while paused; it keeps pumping messages until cmdResume or
    ''' cmdStop clears pauseProcess. If cmdStop is already disabled, it clears the flag and closes
    ''' the form.
    ''' </summary>
    Private Sub cmdPause_Click(sender As Object, e As EventArgs) Handles cmdPause.Click
        GlobalVariables.pauseProcess = True
        ' cmdResume and cmdPause are swapped by z-order, so only one of them is on top at a time.
        cmdResume.BringToFront()
        While GlobalVariables.pauseProcess = True
            If cmdStop.Enabled = False Then
                GlobalVariables.pauseProcess = False
                Me.Close()
            End If
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Me.Tag is filled with the comma-separated extension list before loadAndSearchFiles runs,
    ''' using the selected folder and the all-directories choice.
    ''' </summary>
    Private Sub btnLoadFiles_Click(sender As Object, e As EventArgs) Handles btnLoadFiles.Click
        callProcessPanel(frmMain.lstAlertBox.Items(33).ToString) 'open processing panel
        chkFileFilterForFolderSearch() 'check files filter/selected
        lblStatusPro.BringToFront()
        frmMain.loadAndSearchFiles(lblStatusPro, lblSelectedDir.Text, optAllDirectories.Checked) 'load files
        panelProcessing.Update()
    End Sub

    ''' <summary>
    ''' The earlier path is saved so it can be restored if the dialog returns nothing; stopProcess
    ''' is cleared so an earlier stop does not affect the next load.
    ''' </summary>
    Private Sub btnChangeFolder_Click(sender As Object, e As EventArgs) Handles btnChangeFolder.Click
        Dim lblSelectedDirBackUp = lblSelectedDir.Text
        GlobalVariables.stopProcess = False
        Dim FolderDlg As New FolderBrowserDialog
        FolderDlg.Description = frmMain.lstAlertBox.Items(73).ToString
        ' Clearing SelectedPath means an empty result can only mean no folder was chosen, not a
        ' leftover value.
        FolderDlg.SelectedPath = ""
        FolderDlg.ShowDialog() 'open folder dialog
        lblSelectedDir.Text = FolderDlg.SelectedPath
        If lblSelectedDir.Text = "" Then 'if no selected path
            frmMain.Nobugz.PatchMsgBox(New String() {frmMain.lstAlertBox.Items(67).ToString}) 'correct msgbox position
            MsgBox(frmMain.lstAlertBox.Items(70), , frmMain.lstAlertBox.Items(71)) 'open message box
            lblSelectedDir.Text = lblSelectedDirBackUp 'reset the selected path
        End If
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and its control values; Close, used by the import and filter
    ''' cancel buttons, disposes a form shown modelessly.
    ''' </summary>
    Private Sub btnCancelSer_Click(sender As Object, e As EventArgs) Handles btnCancelSer.Click
        Me.Hide()
    End Sub

    Private Sub btnOpenWordList_Click(sender As Object, e As EventArgs) Handles btnOpenWordList.Click
        lblProgress.Visible = True
        lblFiles.Text = frmMain.lstAlertBox.Items(71).ToString
        lblStatusPro.BringToFront()
        lblStatusPro.Height = 40
        frmMain.addImportWordsList(lblStatusPro) 'add word file to list
        lblProgress.Visible = False
        lblFiles.Text = frmMain.lstAlertBox.Items(42).ToString
    End Sub

    Private Sub btnCancelLoad_Click(sender As Object, e As EventArgs) Handles btnCancelLoad.Click
        Me.Hide()
    End Sub

    Private Sub btnCancelImport_Click(sender As Object, e As EventArgs) Handles btnCancelImport.Click, btnCancelFilter.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' At least one of the four file-type boxes stays checked: if the user clears the last one,
    ''' chkDoc is checked again. For example, with only chkRtf on, unchecking it turns chkDoc back
    ''' on.
    ''' </summary>
    Private Sub chkDoc_CheckedChanged(sender As Object, e As EventArgs) Handles chkDoc.CheckedChanged
        If chkDoc.Checked = False And chkDot.Checked = False And chkRtf.Checked = False And chkTXT.Checked = False Then 'if none are checked
            chkDoc.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Builds a comma-separated list from the Tags of the checked boxes in the order Doc, Dot, Rtf,
    ''' TXT. With Doc and Rtf checked it gives "docTag,rtfTag". Any exception is swallowed and
    ''' leaves Me.Tag as far as it got.
    ''' </summary>
    Sub chkFileFilterForFolderSearch() 'get tag for file filtering
        Try
            Me.Tag = ""
            If Me.chkDoc.Checked Then 'get tag from checkboxes that are checked
                Me.Tag = Me.chkDoc.Tag
            End If 'create tags like a list
            If Me.chkDot.Checked Then
                If Me.Tag.ToString <> "" Then
                    Me.Tag = Me.Tag.ToString + "," + Me.chkDot.Tag.ToString
                Else
                    Me.Tag = Me.chkDot.Tag
                End If
            End If
            If Me.chkRtf.Checked Then
                If Me.Tag.ToString <> "" Then
                    Me.Tag = Me.Tag.ToString + "," + Me.chkRtf.Tag.ToString
                Else
                    Me.Tag = Me.chkRtf.Tag
                End If
            End If
            If Me.chkTXT.Checked Then
                If Me.Tag.ToString <> "" Then
                    Me.Tag = Me.Tag.ToString + "," + Me.chkTXT.Tag.ToString
                Else
                    Me.Tag = Me.chkTXT.Tag
                End If
            End If
            ' Mid is 1-based, so taking Len minus 1 characters drops only the final comma.
            If Me.Tag.ToString.EndsWith(",") Then
                Me.Tag = Mid(Me.Tag.ToString, 1, Len(Me.Tag.ToString) - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkDot_CheckedChanged(sender As Object, e As EventArgs) Handles chkDot.CheckedChanged
        If chkDoc.Checked = False And chkDot.Checked = False And chkRtf.Checked = False And chkTXT.Checked = False Then 'if none are checked
            chkDoc.Checked = True
        End If
    End Sub

    Private Sub chkRtf_CheckedChanged(sender As Object, e As EventArgs) Handles chkRtf.CheckedChanged, chkTXT.CheckedChanged
        If chkDoc.Checked = False And chkDot.Checked = False And chkRtf.Checked = False And chkTXT.Checked = False Then 'if none are checked
            chkDoc.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The option chosen on load selects the filter: by extension using the slash list from
    ''' tagCheck, or by name using the contains option, the numbers choice and the custom text.
    ''' </summary>
    Private Sub btnFilterFileList_Click(sender As Object, e As EventArgs) Handles btnFilterFileList.Click
        lblStatusPro.BringToFront()
        If GlobalVariables.panelOption = "filteringListExt" Then 'if filtering based on extension
            callProcessPanel(frmMain.lstAlertBox.Items(71).ToString)
            tagCheck() 'get tag for file filtering
            frmMain.filterListAsExtension(lblStatusPro, Me.Tag.ToString) 'filter by extension
        Else 'if filtering based on text
            callProcessPanel(frmMain.lstAlertBox.Items(71).ToString)
            frmMain.filterListAsFileName(lblStatusPro, optContains.Checked, chkNumbers.Checked, txtCustomText.Text) 'filter by name/text
        End If
    End Sub

    ''' <summary>
    ''' ControlBox is turned off so the window cannot be closed from the title bar while work runs.
    ''' Update and DoEvents paint the panel before the caller starts its long frmMain call.
    ''' </summary>
    Sub callProcessPanel(ByVal header As String) 'open processing panel with specified header text
        showPnl(panelProcessing)
        panelProcessing.Location = New System.Drawing.Point(2, 2)
        panelProcessing.BringToFront()
        Me.Text = header
        Me.Width = 379
        Me.Height = 175
        ControlBox = False
        Me.Visible = True
        Me.CenterToParent()
        Me.Update()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Each checked list box appends its Tag followed by "/", so the result always ends with a
    ''' slash. With Doc and Txt checked it is "docTag/txtTag/"; with none checked it is empty.
    ''' </summary>
    Public Sub tagCheck() 'for filtering tag
        Me.Tag = ""
        If chkListDoc.Checked Then
            Me.Tag = chkListDoc.Tag.ToString + "/"
        End If 'create tag like a list
        If chkListDocx.Checked Then
            Me.Tag = Me.Tag.ToString + chkListDocx.Tag.ToString + "/"
        End If
        If chkListDocm.Checked Then
            Me.Tag = Me.Tag.ToString + chkListDocm.Tag.ToString + "/"
        End If
        If chkListRtf.Checked Then
            Me.Tag = Me.Tag.ToString + chkListRtf.Tag.ToString + "/"
        End If
        If chkListDot.Checked Then
            Me.Tag = Me.Tag.ToString + chkListDot.Tag.ToString + "/"
        End If
        If chkListDotx.Checked Then
            Me.Tag = Me.Tag.ToString + chkListDotx.Tag.ToString + "/"
        End If
        If chkListTxt.Checked Then
            Me.Tag = Me.Tag.ToString + chkListTxt.Tag.ToString + "/"
        End If
    End Sub

    ''' <summary>
    ''' chkCustomText and chkNumbers are kept opposite. Setting one raises the other's
    ''' CheckedChanged, which assigns the value the first box already has. No further change event
    ''' follows, so the two handlers do not loop.
    ''' </summary>
    Private Sub chkCustomText_CheckedChanged(sender As Object, e As EventArgs) Handles chkCustomText.CheckedChanged
        chkNumbers.Checked = Not chkCustomText.Checked
        If chkCustomText.Checked Then
            txtCustomText.Enabled = True
        Else
            txtCustomText.Enabled = False
        End If
    End Sub

    Private Sub chkNumbers_CheckedChanged(sender As Object, e As EventArgs) Handles chkNumbers.CheckedChanged
        chkCustomText.Checked = Not chkNumbers.Checked
    End Sub

    ''' <summary>
    ''' The word-only option is passed through; lblFiles shows a working caption during the import
    ''' and a different one when it finishes.
    ''' </summary>
    Private Sub btnImportWords_Click(sender As Object, e As EventArgs) Handles btnImportWords.Click
        lblProgress.Visible = True
        lblFiles.Text = frmMain.lstAlertBox.Items(71).ToString
        lblStatusPro.BringToFront()
        frmMain.importWords(lblStatusPro, optWordOnly.Checked) 'import words
        lblFiles.Text = frmMain.lstAlertBox.Items(42).ToString
        lblProgress.Visible = False
    End Sub

    ''' <summary>
    ''' Clearing pauseProcess lets the wait loop in cmdPause_Click finish; cmdPause goes back on top
    ''' of cmdResume.
    ''' </summary>
    Private Sub cmdResume_Click(sender As Object, e As EventArgs) Handles cmdResume.Click
        cmdPause.BringToFront()
        GlobalVariables.pauseProcess = False
    End Sub

    ''' <summary>
    ''' Checking the box fills in a default suffix and allows editing; unchecking clears the text
    ''' and makes the box read-only.
    ''' </summary>
    Private Sub chkSuffix_CheckedChanged(sender As Object, e As EventArgs) Handles chkSuffix.CheckedChanged
        If chkSuffix.Checked = True Then 'set suffix
            txtSuffix.Text = "WSR"
            txtSuffix.ReadOnly = False
        Else
            txtSuffix.Text = ""
            txtSuffix.ReadOnly = True
        End If

    End Sub

End Class
