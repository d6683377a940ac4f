Imports Microsoft.Win32

''' <summary>
''' Tests registration against the real current-user registry and the shared UI harness. It covers
''' the buy window refusing incomplete or rejected activations, the base-36 codec, the machine code
''' format, the text cipher, and creation of the product key.
''' </summary>
Public Class RegistrationTests
    ''' <summary>
    ''' This path is relative to HKEY_CURRENT_USER, and the tests read and delete beneath it in the
    ''' real user hive.
    ''' </summary>
    Private Shared ReadOnly productKey As String = "Software\" & GlobalVariables.super_category & "\" & GlobalVariables.ProductRegistryKey

    <Fact>
    Sub ActivateNeedsBothBoxesAndARefusalStoresNothing()
        Ui.Run(Sub()
                   Dim stillOpen As Boolean
                   Ui.Answer(New Ui.Reply(Function(f) TypeOf f Is BuyForm,
                                          Sub(f)
                                              Dim buy = CType(f, BuyForm)
                                              buy.txtEmail.Text = "user@example.com"
                                              buy.btnActivate.PerformClick()
                                              buy.txtKey.Text = "ABCD-1234"
                                              ' The first click, with only the e-mail, must give
                                              ' msg(11). This click, with both boxes filled, must
                                              ' be refused. Neither click may close the window.
                                              buy.btnActivate.PerformClick()
                                              stillOpen = buy.Visible
                                              buy.btnClose.PerformClick()
                                          End Sub))
                   Main.btnRegister.PerformClick()
                   Assert.True(stillOpen)
                   Assert.Equal(Main.msg(11), Ui.Messages(0))
                   Assert.Contains("refused", Ui.Messages(1))
                   Assert.Equal(2, Ui.Messages.Count)
                   ' The ?. lets a missing product key count the same as a missing Email value.
                   Assert.Null(Registry.CurrentUser.OpenSubKey(productKey)?.GetValue("Email"))
               End Sub)
    End Sub

    <Fact>
    Sub Base36EncodeAndDecodeRoundTrip()
        ' In base 36, 35 and 1295 = 36 * 36 - 1 are the largest one- and two-digit values, and 36
        ' is the smallest two-digit one.
        For Each n In {0UL, 7UL, 35UL, 36UL, 71UL, 1295UL, 123456789UL, UInteger.MaxValue}
            Assert.Equal(CLng(n), HashClass.Decode(HashClass.Encode(n)))
        Next
        Assert.Equal("Z", HashClass.Encode(35))
    End Sub

    <Fact>
    Sub MachineCodeIsFourBase36PartsAndTheSameForTheSameInput()
        Dim code = GlobalClass.GenerateUID("app")
        Assert.Matches("^[0-9A-Z]+-[0-9A-Z]+-[0-9A-Z]+-[0-9A-Z]+$", code)
        Assert.Equal(code, GlobalClass.GenerateUID("app"))
        Assert.NotEqual(code, GlobalClass.GenerateUID("other"))
    End Sub

    <Fact>
    Sub EncryptThenDecryptGivesTheTextBack()
        Dim crypt As New EncrypticDecryptic
        Assert.NotEqual("user@example.com", crypt.Encrypt("user@example.com"))
        Assert.Equal("user@example.com", crypt.Decrypt(crypt.Encrypt("user@example.com")))
    End Sub

    <Fact>
    Sub OpenRegistryCreatesTheProductKey()
        ' Creating Software first makes sure the parent exists. False lets the delete pass when
        ' the tree is already gone, so OpenRegistry must build the key from nothing.
        Registry.CurrentUser.CreateSubKey("Software").Close()
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & GlobalVariables.super_category, False)
        Using key = GlobalRegistry.OpenRegistry()
            Assert.EndsWith(productKey, key.Name, StringComparison.OrdinalIgnoreCase)
        End Using
        Assert.NotNull(Registry.CurrentUser.OpenSubKey(productKey))
    End Sub
End Class
