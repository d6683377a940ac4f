''' <summary>
''' Scrambles a trimmed string by multiplying each character code by the string's length plus one,
''' and Decrypt reverses this by dividing by the same factor. Null or empty input returns an empty
''' string.
''' </summary>
Class EncrypticDecryptic

    Friend Function Encrypt(ByVal key As String) As String
    Dim result As String = ""
        If key Is Nothing Or key = "" Then Return result
        key = key.Trim()
        Dim charArray As Char() = key.ToCharArray()
        Dim i As Integer = 0
        Dim j As Integer = 0
        While i < charArray.Length
            j = Convert.ToInt32(charArray(i))
            ' Example: for "ab", 'a' (97) becomes 97 + 97*2 = 291. Convert.ToChar throws
            ' OverflowException once a result passes 65535.
            j = (j + (j * charArray.Length))
            charArray(i) = Convert.ToChar(j)
            i = (i + 1)
        End While
        result = New String(charArray)
        Erase charArray
        Return result
    End Function


    Friend Function Decrypt(ByVal key As String) As String
    Dim result As String = ""
        If key Is Nothing Or key = "" Then Return result
        key = key.Trim()
        Dim charArray As Char() = key.ToCharArray()
        Dim i As Integer = 0
        Dim j As Integer = 0
        While i < charArray.Length
            j = Convert.ToInt32(charArray(i))
            ' Dividing by length plus one inverts Encrypt only if the length is the same as when
            ' it was encrypted; for example, 291 / 3 = 97.
            j = CInt(j / (charArray.Length + 1))
            charArray(i) = Convert.ToChar(j)
            i = (i + 1)
        End While
        result = New String(charArray)
        Erase charArray
        Return result
    End Function

End Class
