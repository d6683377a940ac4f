Imports Newtonsoft.Json
''' <summary>
''' Registration: sends the e-mail, the licence key and this machine's code to the licence server.
''' Only a SUCCESS answer stores them, encrypted, in the registry.
''' </summary>
Public Class BuyForm

    ''' <summary>
    ''' Either field left empty after trimming stops here with message 11, before any registry write
    ''' or request to the server.
    ''' </summary>
    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        If txtEmail.Text.Trim = "" Or txtKey.Text.Trim = "" Then
            frmMain.alert(frmMain.msg(11))
            Return
        End If
        ' GlobalVariables' machine IDs start as empty strings, and the request below sends
        ' whatever they hold at this point.
        GlobalClass.UpdateRegistry()
        Dim request As New WebConnectClass.ActiveObj With {
            .Email = txtEmail.Text.Trim,
            .KeyCode = txtKey.Text.Trim,
            .HddID = GlobalVariables.HardDrive_ID,
            .MacID = GlobalVariables.MAC_ID,
            .ProcID = GlobalVariables.Processor_ID,
            .ProductCode = GlobalVariables.ProductCode}
        Dim answer = JsonConvert.DeserializeObject(Of WebConnectClass.MessageStatus)(WebConnectClass.SourceContains("activate", request))
        ' Status is compared ignoring case, so "success" also counts; with any other status the
        ' server's Data text is shown as the message and nothing is stored.
        If String.Equals(answer.Status, "SUCCESS", StringComparison.OrdinalIgnoreCase) Then
            ' The values stored are the trimmed ones just sent to the server, each encrypted
            ' separately. The key is closed before the form closes.
            Dim crypt As New EncrypticDecryptic
            Dim key = GlobalRegistry.OpenRegistry()
            key.SetValue("Email", crypt.Encrypt(request.Email))
            key.SetValue("KeyCode", crypt.Encrypt(request.KeyCode))
            key.Close()
            frmMain.alert(frmMain.msg(12))
            Me.Close()
        Else
            frmMain.alert(answer.Data)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
