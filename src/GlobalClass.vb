Imports Microsoft.VisualBasic
Imports System.Management
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Win32


Class GlobalClass

    ''' <summary>
    ''' Reads the three hardware ID fields, so UpdateRegistry must fill them first. It MD5-hashes
    ''' appName plus those IDs as UTF-8, reads the 16-byte digest as four UInt32 values at offsets
    ''' 0, 4, 8 and 12, encodes each with HashClass.Encode, and joins them with hyphens. Identical
    ''' inputs always give the same UID.
    ''' </summary>
    Public Shared Function GenerateUID(appName As String) As String
        Dim formatString As [String] = appName & GlobalVariables.HardDrive_ID & GlobalVariables.MAC_ID & GlobalVariables.Processor_ID
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(formatString)
        Dim md5 As New MD5CryptoServiceProvider()

        Dim md5bytes As Byte() = md5.ComputeHash(bytes)

        Dim part1 As String = HashClass.Encode(BitConverter.ToUInt32(md5bytes, 0))
        Dim part2 As String = HashClass.Encode(BitConverter.ToUInt32(md5bytes, 4))
        Dim part3 As String = HashClass.Encode(BitConverter.ToUInt32(md5bytes, 8))
        Dim part4 As String = HashClass.Encode(BitConverter.ToUInt32(md5bytes, 12))
        Dim uid As String = [String].Format("{0}-{1}-{2}-{3}", part1, part2, part3, part4)

        Return uid
    End Function


    ''' <summary>
    ''' Returns the MAC of the first adapter whose IPEnabled is true, with colons removed. It
    ''' returns an empty string when no adapter qualifies or the WMI query throws.
    ''' </summary>
    Friend Shared Function GetMacWithWmiFallBack() As String
        Dim macString As String = ""
        Try

            Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
            Dim moc As ManagementObjectCollection = mc.GetInstances()

            For Each mo As ManagementObject In moc
                If CBool(mo("IPEnabled")) Then
                    macString = mo("MacAddress").ToString()
                    Exit For
                End If
            Next

            moc = Nothing


        Catch ex As Exception
            macString = ""
        Finally
            ' Finally runs after the Catch too, so the colon stripping is applied to every return
            ' value.
            macString = macString.Replace(":", "")
        End Try

        Return macString
    End Function

    ''' <summary>
    ''' Returns the first non-null SerialNumber from Win32_PhysicalMedia. Any exception is
    ''' swallowed, and the result is then an empty string.
    ''' </summary>
    Friend Shared Function GetHDDWithWmi() As String
        Dim strID As String = ""
        Try
            Dim moSearch As New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")
            Dim moReturn As ManagementObjectCollection = moSearch.Get()
            Dim mo As ManagementObject

            For Each mo In moReturn
                If mo("SerialNumber") IsNot Nothing Then
                    Return mo("SerialNumber").ToString()
                End If
            Next
        Catch ex As Exception

        End Try
        Return strID
    End Function


    ''' <summary>
    ''' Despite its name, this returns the first non-null baseboard serial number, or an empty
    ''' string when there is none or the query throws.
    ''' </summary>
    Friend Shared Function GetMacWithWmi() As String
        Dim strID As String = ""
        Try
            Dim moSearch As New ManagementObjectSearcher("Select SerialNumber From Win32_BaseBoard")
            Dim moReturn As ManagementObjectCollection = moSearch.Get()
            Dim mo As ManagementObject

            For Each mo In moReturn
                If mo("SerialNumber") IsNot Nothing Then
                    Return mo("SerialNumber").ToString()
                End If
            Next
        Catch ex As Exception

        End Try
        Return strID
    End Function

    ''' <summary>
    ''' Returns the first non-null ProcessorId, or an empty string when there is none or the query
    ''' fails.
    ''' </summary>
    Friend Shared Function GetProWithWmi() As String
        Dim strID As String = ""
        Try
            Dim moSearch As New ManagementObjectSearcher("Select ProcessorId From Win32_processor")
            Dim moReturn As ManagementObjectCollection = moSearch.Get()
            Dim mo As ManagementObject

            For Each mo In moReturn
                If mo("ProcessorId") IsNot Nothing Then
                    Return mo("ProcessorId").ToString()
                End If
            Next
        Catch ex As Exception

        End Try
        Return strID
    End Function


    ''' <summary>
    ''' Spaces are removed from each raw ID before GenerateUID reads them, so this order matters. If
    ''' GenerateUID throws, the HDD serial is used instead. False is returned only when the outer
    ''' block throws, after the error text is shown.
    ''' </summary>
    Friend Shared Function UpdateRegistry() As Boolean

        Try

            GlobalVariables.HardDrive_ID = GetHDDWithWmi().Replace(" ", "")
            GlobalVariables.MAC_ID = GetMacWithWmiFallBack().Replace(" ", "")
            GlobalVariables.Processor_ID = GetProWithWmi().Replace(" ", "")

            Dim newhddid As String = GlobalVariables.HardDrive_ID
            Try
                newhddid = GenerateUID(GlobalVariables.ProductCode)
            Catch ex As Exception

            End Try


            ' From here on, all three hardware fields hold one identical value rather than the raw
            ' hardware IDs.
            GlobalVariables.HardDrive_ID = newhddid
            GlobalVariables.MAC_ID = newhddid
            GlobalVariables.Processor_ID = newhddid
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            Return False
        Finally

        End Try
        Return True

    End Function

    ''' <summary>
    ''' The form is shown modally and disposed once it closes. Any exception is ignored, and if
    ''' ShowDialog throws, Dispose is skipped.
    ''' </summary>
    Friend Shared Sub ShowRegistrationForm(frm As BuyForm)
        Try
            frm.ShowInTaskbar = False
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

End Class
