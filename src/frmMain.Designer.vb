<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAddFolder = New System.Windows.Forms.Button()
        Me.btnAddFiles = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnFilterExt = New System.Windows.Forms.Button()
        Me.btnFilterName = New System.Windows.Forms.Button()
        Me.btnLoadWords = New System.Windows.Forms.Button()
        Me.btnImportWords = New System.Windows.Forms.Button()
        Me.btnExportWords = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.dgvWords = New System.Windows.Forms.DataGridView()
        Me.colFind = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReplace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstAlertBox = New System.Windows.Forms.ListBox()
        Me.ofdAddFiles = New System.Windows.Forms.OpenFileDialog()
        Me.ofdWordList = New System.Windows.Forms.OpenFileDialog()
        Me.ofdProject = New System.Windows.Forms.OpenFileDialog()
        Me.sfdProject = New System.Windows.Forms.SaveFileDialog()
        Me.bgwAddFiles = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgvWords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Location = New System.Drawing.Point(8, 8)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(84, 26)
        Me.btnAddFolder.Tag = "folderOption"
        Me.btnAddFolder.Text = "Add folder"
        '
        'btnAddFiles
        '
        Me.btnAddFiles.Location = New System.Drawing.Point(96, 8)
        Me.btnAddFiles.Name = "btnAddFiles"
        Me.btnAddFiles.Size = New System.Drawing.Size(84, 26)
        Me.btnAddFiles.Text = "Add files"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(184, 8)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(84, 26)
        Me.btnRemove.Text = "Remove"
        '
        'btnFilterExt
        '
        Me.btnFilterExt.Location = New System.Drawing.Point(272, 8)
        Me.btnFilterExt.Name = "btnFilterExt"
        Me.btnFilterExt.Size = New System.Drawing.Size(84, 26)
        Me.btnFilterExt.Tag = "filteringListExt"
        Me.btnFilterExt.Text = "Filter by type"
        '
        'btnFilterName
        '
        Me.btnFilterName.Location = New System.Drawing.Point(360, 8)
        Me.btnFilterName.Name = "btnFilterName"
        Me.btnFilterName.Size = New System.Drawing.Size(88, 26)
        Me.btnFilterName.Tag = "filteringListFM"
        Me.btnFilterName.Text = "Filter by name"
        '
        'btnLoadWords
        '
        Me.btnLoadWords.Location = New System.Drawing.Point(456, 8)
        Me.btnLoadWords.Name = "btnLoadWords"
        Me.btnLoadWords.Size = New System.Drawing.Size(96, 26)
        Me.btnLoadWords.Tag = "loadWords"
        Me.btnLoadWords.Text = "Load word list"
        '
        'btnImportWords
        '
        Me.btnImportWords.Location = New System.Drawing.Point(556, 8)
        Me.btnImportWords.Name = "btnImportWords"
        Me.btnImportWords.Size = New System.Drawing.Size(96, 26)
        Me.btnImportWords.Tag = "loadProjectWords"
        Me.btnImportWords.Text = "Import words"
        '
        'btnExportWords
        '
        Me.btnExportWords.Location = New System.Drawing.Point(656, 8)
        Me.btnExportWords.Name = "btnExportWords"
        Me.btnExportWords.Size = New System.Drawing.Size(96, 26)
        Me.btnExportWords.Text = "Export words"
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(8, 428)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(96, 30)
        Me.btnRegister.Text = "Register"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(656, 428)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(96, 30)
        Me.btnStart.Text = "Start"
        '
        'lstFiles
        '
        Me.lstFiles.HorizontalScrollbar = True
        Me.lstFiles.IntegralHeight = False
        Me.lstFiles.Location = New System.Drawing.Point(8, 40)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFiles.Size = New System.Drawing.Size(440, 380)
        '
        'dgvWords
        '
        Me.dgvWords.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFind, Me.colReplace})
        Me.dgvWords.Location = New System.Drawing.Point(456, 40)
        Me.dgvWords.Name = "dgvWords"
        Me.dgvWords.RowHeadersWidth = 24
        Me.dgvWords.Size = New System.Drawing.Size(296, 380)
        '
        'colFind
        '
        Me.colFind.HeaderText = "Find"
        Me.colFind.Name = "colFind"
        Me.colFind.Width = 130
        '
        'colReplace
        '
        Me.colReplace.HeaderText = "Replace"
        Me.colReplace.Name = "colReplace"
        Me.colReplace.Width = 130
        '
        'lstAlertBox
        '
        Me.lstAlertBox.Items.AddRange(New Object() {
            "Select the files to remove first.",
            "Check at least one file type.",
            "Type the text to look for.",
            "There are no Find words to export.",
            "Add files to the list first.",
            "Type at least one Find word first.",
            "{0} file(s) written.",
            "{0} file(s) added.",
            "Searching: {0}",
            "{0} file(s) removed.",
            "{0} file(s) left in the list.",
            "Type your e-mail address and licence key.",
            "Thank you. This copy is now registered.",
            "",
            "replaced: {0}",
            "no Find word found",
            "skipped: the new file already exists",
            "skipped: cannot be opened (password-protected or unreadable): {0}",
            "failed: {0}",
            "{0} word(s) loaded.",
            "File {0} of {1}",
            "Word {0} of {1}",
            "", "", "", "", "", "", "", "", "", "", "",
            "Working, please wait...",
            "", "", "", "", "", "", "", "",
            "Files",
            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
            "Yes",
            "No",
            "",
            "OK",
            "Import words from a project",
            "Load a word list",
            "Select a folder first.",
            "Find & Replace",
            "Stopping...",
            "Select the folder to search",
            "Start find and replace",
            "Stop the run?",
            "Select the folder for the new files",
            "Export words to a project",
            "Filter the file list"})
        Me.lstAlertBox.Location = New System.Drawing.Point(120, 428)
        Me.lstAlertBox.Name = "lstAlertBox"
        Me.lstAlertBox.Size = New System.Drawing.Size(20, 20)
        Me.lstAlertBox.Visible = False
        '
        'ofdAddFiles
        '
        Me.ofdAddFiles.Filter = "Documents (*.doc;*.docx;*.docm;*.dot;*.dotx;*.rtf;*.txt)|*.doc;*.docx;*.docm;*.dot;*.dotx;*.rtf;*.txt"
        Me.ofdAddFiles.Multiselect = True
        '
        'ofdWordList
        '
        Me.ofdWordList.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'ofdProject
        '
        Me.ofdProject.Filter = "Word projects (*.awfr)|*.awfr"
        '
        'sfdProject
        '
        Me.sfdProject.DefaultExt = "awfr"
        Me.sfdProject.Filter = "Word projects (*.awfr)|*.awfr"
        '
        'bgwAddFiles
        '
        Me.bgwAddFiles.WorkerReportsProgress = True
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(760, 466)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Controls.Add(Me.btnAddFiles)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnFilterExt)
        Me.Controls.Add(Me.btnFilterName)
        Me.Controls.Add(Me.btnLoadWords)
        Me.Controls.Add(Me.btnImportWords)
        Me.Controls.Add(Me.btnExportWords)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.dgvWords)
        Me.Controls.Add(Me.lstAlertBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find & Replace in Documents"
        CType(Me.dgvWords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAddFolder As System.Windows.Forms.Button
    Friend WithEvents btnAddFiles As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnFilterExt As System.Windows.Forms.Button
    Friend WithEvents btnFilterName As System.Windows.Forms.Button
    Friend WithEvents btnLoadWords As System.Windows.Forms.Button
    Friend WithEvents btnImportWords As System.Windows.Forms.Button
    Friend WithEvents btnExportWords As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents dgvWords As System.Windows.Forms.DataGridView
    Friend WithEvents colFind As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReplace As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lstAlertBox As System.Windows.Forms.ListBox
    Friend WithEvents ofdAddFiles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdWordList As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdProject As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdProject As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bgwAddFiles As System.ComponentModel.BackgroundWorker
End Class
