Imports Microsoft.Win32
Class GlobalRegistry
    ''' <summary>
    ''' Opens HKCU\Software\&lt;super_category&gt;\&lt;ProductRegistryKey&gt; for writing, creating
    ''' missing levels, and returns Nothing if any level cannot be opened or created. The caller
    ''' owns the returned key and must close it.
    ''' </summary>
    Friend Shared Function OpenRegistry() As RegistryKey
        Dim regLocal As RegistryKey = Registry.CurrentUser
        Dim subRegLocal As RegistryKey = Nothing
        Try
            regLocal = regLocal.OpenSubKey("Software", True)

            If regLocal Is Nothing Then
                Return Nothing
            End If
            subRegLocal = regLocal.OpenSubKey(GlobalVariables.super_category, True)

            If subRegLocal Is Nothing Then
                subRegLocal = regLocal.CreateSubKey(GlobalVariables.super_category)
            End If

            If subRegLocal Is Nothing Then
                Return Nothing
            End If

            ' The variable now points to the category key, so the product key is looked up beneath
            ' it, and the Finally block closes this key rather than the one returned.
            regLocal = subRegLocal

            subRegLocal = regLocal.OpenSubKey(GlobalVariables.ProductRegistryKey, True)

            If subRegLocal Is Nothing Then
                subRegLocal = regLocal.CreateSubKey(GlobalVariables.ProductRegistryKey)
            End If

            If subRegLocal Is Nothing Then
                Return Nothing
            End If

            Return subRegLocal

        Finally
            If regLocal IsNot Nothing Then
                regLocal.Close()
            End If
        End Try
    End Function

End Class
