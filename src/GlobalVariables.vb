''' <summary>
''' Values shared by the whole program: machine IDs for the licence, registry key names, the
''' licence server, the panel that frmOption shows and the state of a find-and-replace run.
''' </summary>
Class GlobalVariables
    Public Shared HardDrive_ID As String = ""
    Public Shared MAC_ID As String = ""
    Public Shared Processor_ID As String = ""
    Public Shared ProductCode As String = "AdvWordFindReplacePro6"
    Public Shared super_category As String = "AdvWordFindReplace"
    Public Shared ProductRegistryKey As String = "Pro6"
    Public Shared ServerName As String = "localhost"
    Public Shared Token As String = ""
    Public Shared panelOption As String = ""
    Public Shared stopProcess As Boolean = False
    Public Shared pauseProcess As Boolean = False
End Class
