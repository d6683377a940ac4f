<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOption
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOption))
        Me.panelProcess = New System.Windows.Forms.Panel()
        Me.chkLogFile = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSuffix = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkSkipPassFiles = New System.Windows.Forms.CheckBox()
        Me.chkClearHighlights = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.chkOverWrite = New System.Windows.Forms.CheckBox()
        Me.chkSameFolder = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdTargetFolder = New System.Windows.Forms.Button()
        Me.cmdProcess = New System.Windows.Forms.Button()
        Me.txtTargetFolder = New System.Windows.Forms.TextBox()
        Me.chkTargetFolder = New System.Windows.Forms.CheckBox()
        Me.chkSuffix = New System.Windows.Forms.CheckBox()
        Me.panelProcessing = New System.Windows.Forms.Panel()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblStatusPro = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.pbFiles = New System.Windows.Forms.ProgressBar()
        Me.lblFiles = New System.Windows.Forms.Label()
        Me.pbWords = New System.Windows.Forms.ProgressBar()
        Me.lblWords = New System.Windows.Forms.Label()
        Me.cmdPause = New System.Windows.Forms.Button()
        Me.cmdResume = New System.Windows.Forms.Button()
        Me.panelSearchDir = New System.Windows.Forms.Panel()
        Me.chkTXT = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkDot = New System.Windows.Forms.CheckBox()
        Me.lblSelectedDir = New System.Windows.Forms.TextBox()
        Me.btnChangeFolder = New System.Windows.Forms.Button()
        Me.chkRtf = New System.Windows.Forms.CheckBox()
        Me.optNativeDirectory = New System.Windows.Forms.RadioButton()
        Me.optAllDirectories = New System.Windows.Forms.RadioButton()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.chkDoc = New System.Windows.Forms.CheckBox()
        Me.btnCancelSer = New System.Windows.Forms.Button()
        Me.btnLoadFiles = New System.Windows.Forms.Button()
        Me.panelLoadWords = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optfindnreplacelist = New System.Windows.Forms.RadioButton()
        Me.optReplaceList = New System.Windows.Forms.RadioButton()
        Me.optFindList = New System.Windows.Forms.RadioButton()
        Me.btnOpenWordList = New System.Windows.Forms.Button()
        Me.btnCancelLoad = New System.Windows.Forms.Button()
        Me.panelImport = New System.Windows.Forms.Panel()
        Me.btnImportWords = New System.Windows.Forms.Button()
        Me.btnCancelImport = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkAppendWords = New System.Windows.Forms.CheckBox()
        Me.optWordAll = New System.Windows.Forms.RadioButton()
        Me.optWordOnly = New System.Windows.Forms.RadioButton()
        Me.panelFilter = New System.Windows.Forms.Panel()
        Me.btnFilterFileList = New System.Windows.Forms.Button()
        Me.btnCancelFilter = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.panelFilterName = New System.Windows.Forms.Panel()
        Me.chkNumbers = New System.Windows.Forms.CheckBox()
        Me.chkCustomText = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtCustomText = New System.Windows.Forms.TextBox()
        Me.optNotContains = New System.Windows.Forms.RadioButton()
        Me.optContains = New System.Windows.Forms.RadioButton()
        Me.panelFilterExt = New System.Windows.Forms.Panel()
        Me.chkListTxt = New System.Windows.Forms.CheckBox()
        Me.chkListDotx = New System.Windows.Forms.CheckBox()
        Me.chkListDot = New System.Windows.Forms.CheckBox()
        Me.chkListRtf = New System.Windows.Forms.CheckBox()
        Me.chkListDocx = New System.Windows.Forms.CheckBox()
        Me.chkListDocm = New System.Windows.Forms.CheckBox()
        Me.chkListDoc = New System.Windows.Forms.CheckBox()
        Me.lblFilterPanel = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.panelProcess.SuspendLayout()
        Me.panelProcessing.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.panelSearchDir.SuspendLayout()
        Me.panelLoadWords.SuspendLayout()
        Me.panelImport.SuspendLayout()
        Me.panelFilter.SuspendLayout()
        Me.panelFilterName.SuspendLayout()
        Me.panelFilterExt.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelProcess
        '
        Me.panelProcess.BackColor = System.Drawing.Color.Transparent
        Me.panelProcess.Controls.Add(Me.chkLogFile)
        Me.panelProcess.Controls.Add(Me.Label18)
        Me.panelProcess.Controls.Add(Me.txtSuffix)
        Me.panelProcess.Controls.Add(Me.Panel13)
        Me.panelProcess.Controls.Add(Me.Panel6)
        Me.panelProcess.Controls.Add(Me.chkSkipPassFiles)
        Me.panelProcess.Controls.Add(Me.chkClearHighlights)
        Me.panelProcess.Controls.Add(Me.Panel11)
        Me.panelProcess.Controls.Add(Me.chkOverWrite)
        Me.panelProcess.Controls.Add(Me.chkSameFolder)
        Me.panelProcess.Controls.Add(Me.cmdCancel)
        Me.panelProcess.Controls.Add(Me.cmdTargetFolder)
        Me.panelProcess.Controls.Add(Me.cmdProcess)
        Me.panelProcess.Controls.Add(Me.txtTargetFolder)
        Me.panelProcess.Controls.Add(Me.chkTargetFolder)
        Me.panelProcess.Controls.Add(Me.chkSuffix)
        resources.ApplyResources(Me.panelProcess, "panelProcess")
        Me.panelProcess.Name = "panelProcess"
        '
        'chkLogFile
        '
        resources.ApplyResources(Me.chkLogFile, "chkLogFile")
        Me.chkLogFile.Checked = True
        Me.chkLogFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogFile.ForeColor = System.Drawing.Color.IndianRed
        Me.chkLogFile.Name = "chkLogFile"
        Me.chkLogFile.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.Label18.Name = "Label18"
        Me.Label18.UseMnemonic = False
        '
        'txtSuffix
        '
        resources.ApplyResources(Me.txtSuffix, "txtSuffix")
        Me.txtSuffix.ForeColor = System.Drawing.Color.DimGray
        Me.txtSuffix.Name = "txtSuffix"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'chkSkipPassFiles
        '
        resources.ApplyResources(Me.chkSkipPassFiles, "chkSkipPassFiles")
        Me.chkSkipPassFiles.BackColor = System.Drawing.Color.Transparent
        Me.chkSkipPassFiles.Checked = True
        Me.chkSkipPassFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipPassFiles.ForeColor = System.Drawing.Color.IndianRed
        Me.chkSkipPassFiles.Name = "chkSkipPassFiles"
        Me.chkSkipPassFiles.UseVisualStyleBackColor = False
        '
        'chkClearHighlights
        '
        resources.ApplyResources(Me.chkClearHighlights, "chkClearHighlights")
        Me.chkClearHighlights.BackColor = System.Drawing.Color.Transparent
        Me.chkClearHighlights.ForeColor = System.Drawing.Color.IndianRed
        Me.chkClearHighlights.Name = "chkClearHighlights"
        Me.chkClearHighlights.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'chkOverWrite
        '
        resources.ApplyResources(Me.chkOverWrite, "chkOverWrite")
        Me.chkOverWrite.Checked = True
        Me.chkOverWrite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOverWrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkOverWrite.Name = "chkOverWrite"
        Me.chkOverWrite.UseMnemonic = False
        Me.chkOverWrite.UseVisualStyleBackColor = True
        '
        'chkSameFolder
        '
        resources.ApplyResources(Me.chkSameFolder, "chkSameFolder")
        Me.chkSameFolder.ForeColor = System.Drawing.Color.IndianRed
        Me.chkSameFolder.Name = "chkSameFolder"
        Me.chkSameFolder.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.ForeColor = System.Drawing.Color.IndianRed
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdTargetFolder
        '
        resources.ApplyResources(Me.cmdTargetFolder, "cmdTargetFolder")
        Me.cmdTargetFolder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.cmdTargetFolder.Image = My.Resources.Resources.folder_open_document_text
        Me.cmdTargetFolder.Name = "cmdTargetFolder"
        Me.cmdTargetFolder.UseVisualStyleBackColor = True
        '
        'cmdProcess
        '
        Me.cmdProcess.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.cmdProcess, "cmdProcess")
        Me.cmdProcess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.cmdProcess.Image = My.Resources.Resources._014_view
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.UseMnemonic = False
        Me.cmdProcess.UseVisualStyleBackColor = False
        '
        'txtTargetFolder
        '
        Me.txtTargetFolder.BackColor = System.Drawing.Color.Azure
        resources.ApplyResources(Me.txtTargetFolder, "txtTargetFolder")
        Me.txtTargetFolder.ForeColor = System.Drawing.Color.DimGray
        Me.txtTargetFolder.Name = "txtTargetFolder"
        Me.txtTargetFolder.ReadOnly = True
        '
        'chkTargetFolder
        '
        resources.ApplyResources(Me.chkTargetFolder, "chkTargetFolder")
        Me.chkTargetFolder.Checked = True
        Me.chkTargetFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTargetFolder.ForeColor = System.Drawing.Color.IndianRed
        Me.chkTargetFolder.Name = "chkTargetFolder"
        Me.chkTargetFolder.UseVisualStyleBackColor = True
        '
        'chkSuffix
        '
        resources.ApplyResources(Me.chkSuffix, "chkSuffix")
        Me.chkSuffix.Checked = True
        Me.chkSuffix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuffix.ForeColor = System.Drawing.Color.IndianRed
        Me.chkSuffix.Name = "chkSuffix"
        Me.chkSuffix.UseVisualStyleBackColor = True
        '
        'panelProcessing
        '
        Me.panelProcessing.BackColor = System.Drawing.Color.Transparent
        Me.panelProcessing.Controls.Add(Me.cmdStop)
        Me.panelProcessing.Controls.Add(Me.Panel73)
        Me.panelProcessing.Controls.Add(Me.lblProgress)
        Me.panelProcessing.Controls.Add(Me.lblStatusPro)
        Me.panelProcessing.Controls.Add(Me.Panel8)
        Me.panelProcessing.Controls.Add(Me.cmdPause)
        Me.panelProcessing.Controls.Add(Me.cmdResume)
        resources.ApplyResources(Me.panelProcessing, "panelProcessing")
        Me.panelProcessing.Name = "panelProcessing"
        '
        'cmdStop
        '
        resources.ApplyResources(Me.cmdStop, "cmdStop")
        Me.cmdStop.ForeColor = System.Drawing.Color.IndianRed
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'Panel73
        '
        Me.Panel73.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel73, "Panel73")
        Me.Panel73.Name = "Panel73"
        '
        'lblProgress
        '
        resources.ApplyResources(Me.lblProgress, "lblProgress")
        Me.lblProgress.ForeColor = System.Drawing.Color.IndianRed
        Me.lblProgress.Name = "lblProgress"
        '
        'lblStatusPro
        '
        resources.ApplyResources(Me.lblStatusPro, "lblStatusPro")
        Me.lblStatusPro.ForeColor = System.Drawing.Color.IndianRed
        Me.lblStatusPro.Name = "lblStatusPro"
        Me.lblStatusPro.UseMnemonic = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.pbFiles)
        Me.Panel8.Controls.Add(Me.lblFiles)
        Me.Panel8.Controls.Add(Me.pbWords)
        Me.Panel8.Controls.Add(Me.lblWords)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        '
        'pbFiles
        '
        resources.ApplyResources(Me.pbFiles, "pbFiles")
        Me.pbFiles.Name = "pbFiles"
        '
        'lblFiles
        '
        resources.ApplyResources(Me.lblFiles, "lblFiles")
        Me.lblFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.UseMnemonic = False
        '
        'pbWords
        '
        resources.ApplyResources(Me.pbWords, "pbWords")
        Me.pbWords.Name = "pbWords"
        '
        'lblWords
        '
        resources.ApplyResources(Me.lblWords, "lblWords")
        Me.lblWords.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.lblWords.Name = "lblWords"
        Me.lblWords.UseMnemonic = False
        '
        'cmdPause
        '
        resources.ApplyResources(Me.cmdPause, "cmdPause")
        Me.cmdPause.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.UseVisualStyleBackColor = True
        '
        'cmdResume
        '
        resources.ApplyResources(Me.cmdResume, "cmdResume")
        Me.cmdResume.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.cmdResume.Name = "cmdResume"
        Me.cmdResume.UseVisualStyleBackColor = True
        '
        'panelSearchDir
        '
        Me.panelSearchDir.BackColor = System.Drawing.Color.Transparent
        Me.panelSearchDir.Controls.Add(Me.chkTXT)
        Me.panelSearchDir.Controls.Add(Me.Panel7)
        Me.panelSearchDir.Controls.Add(Me.Panel1)
        Me.panelSearchDir.Controls.Add(Me.chkDot)
        Me.panelSearchDir.Controls.Add(Me.lblSelectedDir)
        Me.panelSearchDir.Controls.Add(Me.btnChangeFolder)
        Me.panelSearchDir.Controls.Add(Me.chkRtf)
        Me.panelSearchDir.Controls.Add(Me.optNativeDirectory)
        Me.panelSearchDir.Controls.Add(Me.optAllDirectories)
        Me.panelSearchDir.Controls.Add(Me.Label64)
        Me.panelSearchDir.Controls.Add(Me.chkDoc)
        Me.panelSearchDir.Controls.Add(Me.btnCancelSer)
        Me.panelSearchDir.Controls.Add(Me.btnLoadFiles)
        resources.ApplyResources(Me.panelSearchDir, "panelSearchDir")
        Me.panelSearchDir.Name = "panelSearchDir"
        '
        'chkTXT
        '
        resources.ApplyResources(Me.chkTXT, "chkTXT")
        Me.chkTXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkTXT.Name = "chkTXT"
        Me.chkTXT.Tag = "*.txt"
        Me.chkTXT.UseMnemonic = False
        Me.chkTXT.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'chkDot
        '
        resources.ApplyResources(Me.chkDot, "chkDot")
        Me.chkDot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkDot.Name = "chkDot"
        Me.chkDot.Tag = "*.dot"
        Me.chkDot.UseMnemonic = False
        Me.chkDot.UseVisualStyleBackColor = True
        '
        'lblSelectedDir
        '
        resources.ApplyResources(Me.lblSelectedDir, "lblSelectedDir")
        Me.lblSelectedDir.ForeColor = System.Drawing.Color.DimGray
        Me.lblSelectedDir.Name = "lblSelectedDir"
        Me.lblSelectedDir.ReadOnly = True
        '
        'btnChangeFolder
        '
        resources.ApplyResources(Me.btnChangeFolder, "btnChangeFolder")
        Me.btnChangeFolder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnChangeFolder.Image = My.Resources.Resources.folder_open_document_text
        Me.btnChangeFolder.Name = "btnChangeFolder"
        Me.btnChangeFolder.UseVisualStyleBackColor = True
        '
        'chkRtf
        '
        resources.ApplyResources(Me.chkRtf, "chkRtf")
        Me.chkRtf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkRtf.Name = "chkRtf"
        Me.chkRtf.Tag = "*.rtf"
        Me.chkRtf.UseMnemonic = False
        Me.chkRtf.UseVisualStyleBackColor = True
        '
        'optNativeDirectory
        '
        resources.ApplyResources(Me.optNativeDirectory, "optNativeDirectory")
        Me.optNativeDirectory.ForeColor = System.Drawing.Color.IndianRed
        Me.optNativeDirectory.Name = "optNativeDirectory"
        Me.optNativeDirectory.UseVisualStyleBackColor = True
        '
        'optAllDirectories
        '
        resources.ApplyResources(Me.optAllDirectories, "optAllDirectories")
        Me.optAllDirectories.Checked = True
        Me.optAllDirectories.ForeColor = System.Drawing.Color.IndianRed
        Me.optAllDirectories.Name = "optAllDirectories"
        Me.optAllDirectories.TabStop = True
        Me.optAllDirectories.UseMnemonic = False
        Me.optAllDirectories.UseVisualStyleBackColor = True
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.ForeColor = System.Drawing.Color.IndianRed
        Me.Label64.Name = "Label64"
        '
        'chkDoc
        '
        resources.ApplyResources(Me.chkDoc, "chkDoc")
        Me.chkDoc.Checked = True
        Me.chkDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkDoc.Name = "chkDoc"
        Me.chkDoc.Tag = "*.doc;*.docx;*.docm"
        Me.chkDoc.UseMnemonic = False
        Me.chkDoc.UseVisualStyleBackColor = True
        '
        'btnCancelSer
        '
        resources.ApplyResources(Me.btnCancelSer, "btnCancelSer")
        Me.btnCancelSer.ForeColor = System.Drawing.Color.IndianRed
        Me.btnCancelSer.Name = "btnCancelSer"
        Me.btnCancelSer.UseVisualStyleBackColor = True
        '
        'btnLoadFiles
        '
        resources.ApplyResources(Me.btnLoadFiles, "btnLoadFiles")
        Me.btnLoadFiles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnLoadFiles.Image = My.Resources.Resources._1377775563_stock_table_align_bottom
        Me.btnLoadFiles.Name = "btnLoadFiles"
        Me.btnLoadFiles.UseMnemonic = False
        Me.btnLoadFiles.UseVisualStyleBackColor = True
        '
        'panelLoadWords
        '
        Me.panelLoadWords.BackColor = System.Drawing.Color.Transparent
        Me.panelLoadWords.Controls.Add(Me.Panel5)
        Me.panelLoadWords.Controls.Add(Me.Panel3)
        Me.panelLoadWords.Controls.Add(Me.optfindnreplacelist)
        Me.panelLoadWords.Controls.Add(Me.optReplaceList)
        Me.panelLoadWords.Controls.Add(Me.optFindList)
        Me.panelLoadWords.Controls.Add(Me.btnOpenWordList)
        Me.panelLoadWords.Controls.Add(Me.btnCancelLoad)
        resources.ApplyResources(Me.panelLoadWords, "panelLoadWords")
        Me.panelLoadWords.Name = "panelLoadWords"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'optfindnreplacelist
        '
        resources.ApplyResources(Me.optfindnreplacelist, "optfindnreplacelist")
        Me.optfindnreplacelist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optfindnreplacelist.Name = "optfindnreplacelist"
        Me.optfindnreplacelist.UseVisualStyleBackColor = True
        '
        'optReplaceList
        '
        resources.ApplyResources(Me.optReplaceList, "optReplaceList")
        Me.optReplaceList.ForeColor = System.Drawing.Color.IndianRed
        Me.optReplaceList.Name = "optReplaceList"
        Me.optReplaceList.UseVisualStyleBackColor = True
        '
        'optFindList
        '
        resources.ApplyResources(Me.optFindList, "optFindList")
        Me.optFindList.Checked = True
        Me.optFindList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optFindList.Name = "optFindList"
        Me.optFindList.TabStop = True
        Me.optFindList.UseVisualStyleBackColor = True
        '
        'btnOpenWordList
        '
        resources.ApplyResources(Me.btnOpenWordList, "btnOpenWordList")
        Me.btnOpenWordList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnOpenWordList.Image = My.Resources.Resources._1405947155_import_24
        Me.btnOpenWordList.Name = "btnOpenWordList"
        Me.btnOpenWordList.UseVisualStyleBackColor = True
        '
        'btnCancelLoad
        '
        resources.ApplyResources(Me.btnCancelLoad, "btnCancelLoad")
        Me.btnCancelLoad.ForeColor = System.Drawing.Color.IndianRed
        Me.btnCancelLoad.Name = "btnCancelLoad"
        Me.btnCancelLoad.UseVisualStyleBackColor = True
        '
        'panelImport
        '
        Me.panelImport.BackColor = System.Drawing.Color.Transparent
        Me.panelImport.Controls.Add(Me.btnImportWords)
        Me.panelImport.Controls.Add(Me.btnCancelImport)
        Me.panelImport.Controls.Add(Me.Panel2)
        Me.panelImport.Controls.Add(Me.Panel4)
        Me.panelImport.Controls.Add(Me.chkAppendWords)
        Me.panelImport.Controls.Add(Me.optWordAll)
        Me.panelImport.Controls.Add(Me.optWordOnly)
        resources.ApplyResources(Me.panelImport, "panelImport")
        Me.panelImport.Name = "panelImport"
        '
        'btnImportWords
        '
        resources.ApplyResources(Me.btnImportWords, "btnImportWords")
        Me.btnImportWords.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnImportWords.Image = My.Resources.Resources._1405947155_import_24
        Me.btnImportWords.Name = "btnImportWords"
        Me.btnImportWords.UseVisualStyleBackColor = True
        '
        'btnCancelImport
        '
        resources.ApplyResources(Me.btnCancelImport, "btnCancelImport")
        Me.btnCancelImport.ForeColor = System.Drawing.Color.IndianRed
        Me.btnCancelImport.Name = "btnCancelImport"
        Me.btnCancelImport.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'chkAppendWords
        '
        resources.ApplyResources(Me.chkAppendWords, "chkAppendWords")
        Me.chkAppendWords.ForeColor = System.Drawing.Color.IndianRed
        Me.chkAppendWords.Name = "chkAppendWords"
        Me.chkAppendWords.UseVisualStyleBackColor = True
        '
        'optWordAll
        '
        resources.ApplyResources(Me.optWordAll, "optWordAll")
        Me.optWordAll.Checked = True
        Me.optWordAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optWordAll.Name = "optWordAll"
        Me.optWordAll.TabStop = True
        Me.optWordAll.UseVisualStyleBackColor = True
        '
        'optWordOnly
        '
        resources.ApplyResources(Me.optWordOnly, "optWordOnly")
        Me.optWordOnly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optWordOnly.Name = "optWordOnly"
        Me.optWordOnly.UseVisualStyleBackColor = True
        '
        'panelFilter
        '
        Me.panelFilter.BackColor = System.Drawing.Color.Transparent
        Me.panelFilter.Controls.Add(Me.btnFilterFileList)
        Me.panelFilter.Controls.Add(Me.btnCancelFilter)
        Me.panelFilter.Controls.Add(Me.Panel10)
        Me.panelFilter.Controls.Add(Me.panelFilterName)
        Me.panelFilter.Controls.Add(Me.panelFilterExt)
        resources.ApplyResources(Me.panelFilter, "panelFilter")
        Me.panelFilter.Name = "panelFilter"
        '
        'btnFilterFileList
        '
        resources.ApplyResources(Me.btnFilterFileList, "btnFilterFileList")
        Me.btnFilterFileList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.btnFilterFileList.Image = My.Resources.Resources.filter_16x16
        Me.btnFilterFileList.Name = "btnFilterFileList"
        Me.btnFilterFileList.UseVisualStyleBackColor = True
        '
        'btnCancelFilter
        '
        resources.ApplyResources(Me.btnCancelFilter, "btnCancelFilter")
        Me.btnCancelFilter.ForeColor = System.Drawing.Color.IndianRed
        Me.btnCancelFilter.Name = "btnCancelFilter"
        Me.btnCancelFilter.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'panelFilterName
        '
        Me.panelFilterName.Controls.Add(Me.chkNumbers)
        Me.panelFilterName.Controls.Add(Me.chkCustomText)
        Me.panelFilterName.Controls.Add(Me.Label1)
        Me.panelFilterName.Controls.Add(Me.Panel12)
        Me.panelFilterName.Controls.Add(Me.txtCustomText)
        Me.panelFilterName.Controls.Add(Me.optNotContains)
        Me.panelFilterName.Controls.Add(Me.optContains)
        resources.ApplyResources(Me.panelFilterName, "panelFilterName")
        Me.panelFilterName.Name = "panelFilterName"
        '
        'chkNumbers
        '
        resources.ApplyResources(Me.chkNumbers, "chkNumbers")
        Me.chkNumbers.Checked = True
        Me.chkNumbers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNumbers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkNumbers.Name = "chkNumbers"
        Me.chkNumbers.Tag = "*.txt"
        Me.chkNumbers.UseMnemonic = False
        Me.chkNumbers.UseVisualStyleBackColor = True
        '
        'chkCustomText
        '
        resources.ApplyResources(Me.chkCustomText, "chkCustomText")
        Me.chkCustomText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkCustomText.Name = "chkCustomText"
        Me.chkCustomText.Tag = "*.txt"
        Me.chkCustomText.UseMnemonic = False
        Me.chkCustomText.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.IndianRed
        Me.Label1.Name = "Label1"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'txtCustomText
        '
        resources.ApplyResources(Me.txtCustomText, "txtCustomText")
        Me.txtCustomText.ForeColor = System.Drawing.Color.DimGray
        Me.txtCustomText.Name = "txtCustomText"
        '
        'optNotContains
        '
        resources.ApplyResources(Me.optNotContains, "optNotContains")
        Me.optNotContains.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optNotContains.Name = "optNotContains"
        Me.optNotContains.UseVisualStyleBackColor = True
        '
        'optContains
        '
        resources.ApplyResources(Me.optContains, "optContains")
        Me.optContains.Checked = True
        Me.optContains.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.optContains.Name = "optContains"
        Me.optContains.TabStop = True
        Me.optContains.UseVisualStyleBackColor = True
        '
        'panelFilterExt
        '
        Me.panelFilterExt.Controls.Add(Me.chkListTxt)
        Me.panelFilterExt.Controls.Add(Me.chkListDotx)
        Me.panelFilterExt.Controls.Add(Me.chkListDot)
        Me.panelFilterExt.Controls.Add(Me.chkListRtf)
        Me.panelFilterExt.Controls.Add(Me.chkListDocx)
        Me.panelFilterExt.Controls.Add(Me.chkListDocm)
        Me.panelFilterExt.Controls.Add(Me.chkListDoc)
        Me.panelFilterExt.Controls.Add(Me.lblFilterPanel)
        Me.panelFilterExt.Controls.Add(Me.Panel9)
        resources.ApplyResources(Me.panelFilterExt, "panelFilterExt")
        Me.panelFilterExt.Name = "panelFilterExt"
        '
        'chkListTxt
        '
        resources.ApplyResources(Me.chkListTxt, "chkListTxt")
        Me.chkListTxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListTxt.Name = "chkListTxt"
        Me.chkListTxt.Tag = "*.txt"
        Me.chkListTxt.UseMnemonic = False
        Me.chkListTxt.UseVisualStyleBackColor = True
        '
        'chkListDotx
        '
        resources.ApplyResources(Me.chkListDotx, "chkListDotx")
        Me.chkListDotx.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListDotx.Name = "chkListDotx"
        Me.chkListDotx.Tag = ".dotx"
        Me.chkListDotx.UseMnemonic = False
        Me.chkListDotx.UseVisualStyleBackColor = True
        '
        'chkListDot
        '
        resources.ApplyResources(Me.chkListDot, "chkListDot")
        Me.chkListDot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListDot.Name = "chkListDot"
        Me.chkListDot.Tag = ".dot"
        Me.chkListDot.UseMnemonic = False
        Me.chkListDot.UseVisualStyleBackColor = True
        '
        'chkListRtf
        '
        resources.ApplyResources(Me.chkListRtf, "chkListRtf")
        Me.chkListRtf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListRtf.Name = "chkListRtf"
        Me.chkListRtf.Tag = ".rtf"
        Me.chkListRtf.UseMnemonic = False
        Me.chkListRtf.UseVisualStyleBackColor = True
        '
        'chkListDocx
        '
        resources.ApplyResources(Me.chkListDocx, "chkListDocx")
        Me.chkListDocx.Checked = True
        Me.chkListDocx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkListDocx.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListDocx.Name = "chkListDocx"
        Me.chkListDocx.Tag = ".docx"
        Me.chkListDocx.UseMnemonic = False
        Me.chkListDocx.UseVisualStyleBackColor = True
        '
        'chkListDocm
        '
        resources.ApplyResources(Me.chkListDocm, "chkListDocm")
        Me.chkListDocm.Checked = True
        Me.chkListDocm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkListDocm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListDocm.Name = "chkListDocm"
        Me.chkListDocm.Tag = ".docm"
        Me.chkListDocm.UseMnemonic = False
        Me.chkListDocm.UseVisualStyleBackColor = True
        '
        'chkListDoc
        '
        resources.ApplyResources(Me.chkListDoc, "chkListDoc")
        Me.chkListDoc.Checked = True
        Me.chkListDoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkListDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.chkListDoc.Name = "chkListDoc"
        Me.chkListDoc.Tag = ".doc"
        Me.chkListDoc.UseMnemonic = False
        Me.chkListDoc.UseVisualStyleBackColor = True
        '
        'lblFilterPanel
        '
        resources.ApplyResources(Me.lblFilterPanel, "lblFilterPanel")
        Me.lblFilterPanel.ForeColor = System.Drawing.Color.IndianRed
        Me.lblFilterPanel.Name = "lblFilterPanel"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightSteelBlue
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'frmOption
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ControlBox = False
        Me.Controls.Add(Me.panelFilter)
        Me.Controls.Add(Me.panelSearchDir)
        Me.Controls.Add(Me.panelLoadWords)
        Me.Controls.Add(Me.panelProcessing)
        Me.Controls.Add(Me.panelImport)
        Me.Controls.Add(Me.panelProcess)
        Me.ForeColor = System.Drawing.Color.MidnightBlue
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.panelProcess.ResumeLayout(False)
        Me.panelProcess.PerformLayout()
        Me.panelProcessing.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.panelSearchDir.ResumeLayout(False)
        Me.panelSearchDir.PerformLayout()
        Me.panelLoadWords.ResumeLayout(False)
        Me.panelLoadWords.PerformLayout()
        Me.panelImport.ResumeLayout(False)
        Me.panelImport.PerformLayout()
        Me.panelFilter.ResumeLayout(False)
        Me.panelFilterName.ResumeLayout(False)
        Me.panelFilterName.PerformLayout()
        Me.panelFilterExt.ResumeLayout(False)
        Me.panelFilterExt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelProcess As System.Windows.Forms.Panel
    Friend WithEvents chkLogFile As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkClearHighlights As System.Windows.Forms.CheckBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents chkOverWrite As System.Windows.Forms.CheckBox
    Friend WithEvents chkSameFolder As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdTargetFolder As System.Windows.Forms.Button
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents txtTargetFolder As System.Windows.Forms.TextBox
    Friend WithEvents chkTargetFolder As System.Windows.Forms.CheckBox
    Friend WithEvents panelProcessing As System.Windows.Forms.Panel
    Friend WithEvents lblStatusPro As System.Windows.Forms.Label
    Friend WithEvents Panel73 As System.Windows.Forms.Panel
    Private WithEvents cmdPause As System.Windows.Forms.Button
    Private WithEvents cmdStop As System.Windows.Forms.Button
    Friend WithEvents panelSearchDir As System.Windows.Forms.Panel
    Friend WithEvents btnChangeFolder As System.Windows.Forms.Button
    Friend WithEvents optNativeDirectory As System.Windows.Forms.RadioButton
    Friend WithEvents optAllDirectories As System.Windows.Forms.RadioButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents btnCancelSer As System.Windows.Forms.Button
    Friend WithEvents btnLoadFiles As System.Windows.Forms.Button
    Friend WithEvents lblSelectedDir As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panelLoadWords As System.Windows.Forms.Panel
    Friend WithEvents optfindnreplacelist As System.Windows.Forms.RadioButton
    Friend WithEvents optReplaceList As System.Windows.Forms.RadioButton
    Friend WithEvents optFindList As System.Windows.Forms.RadioButton
    Friend WithEvents btnOpenWordList As System.Windows.Forms.Button
    Friend WithEvents btnCancelLoad As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkSuffix As System.Windows.Forms.CheckBox
    Friend WithEvents panelImport As System.Windows.Forms.Panel
    Friend WithEvents chkAppendWords As System.Windows.Forms.CheckBox
    Friend WithEvents optWordAll As System.Windows.Forms.RadioButton
    Friend WithEvents optWordOnly As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnImportWords As System.Windows.Forms.Button
    Friend WithEvents btnCancelImport As System.Windows.Forms.Button
    Friend WithEvents chkTXT As System.Windows.Forms.CheckBox
    Friend WithEvents chkDot As System.Windows.Forms.CheckBox
    Friend WithEvents chkRtf As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoc As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents panelFilter As System.Windows.Forms.Panel
    Friend WithEvents btnFilterFileList As System.Windows.Forms.Button
    Friend WithEvents btnCancelFilter As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents chkListTxt As System.Windows.Forms.CheckBox
    Friend WithEvents chkListDotx As System.Windows.Forms.CheckBox
    Friend WithEvents chkListDot As System.Windows.Forms.CheckBox
    Friend WithEvents chkListRtf As System.Windows.Forms.CheckBox
    Friend WithEvents chkListDocx As System.Windows.Forms.CheckBox
    Friend WithEvents chkListDoc As System.Windows.Forms.CheckBox
    Friend WithEvents lblFilterPanel As System.Windows.Forms.Label
    Friend WithEvents panelFilterExt As System.Windows.Forms.Panel
    Friend WithEvents panelFilterName As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtCustomText As System.Windows.Forms.TextBox
    Friend WithEvents optNotContains As System.Windows.Forms.RadioButton
    Friend WithEvents optContains As System.Windows.Forms.RadioButton
    Friend WithEvents chkCustomText As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumbers As System.Windows.Forms.CheckBox
    Private WithEvents cmdResume As System.Windows.Forms.Button
    Friend WithEvents pbWords As System.Windows.Forms.ProgressBar
    Friend WithEvents lblWords As System.Windows.Forms.Label
    Friend WithEvents pbFiles As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents chkSkipPassFiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkListDocm As System.Windows.Forms.CheckBox
End Class
