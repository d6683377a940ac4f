Imports System.Text

''' <summary>
''' Helper class to encode and decode base-36 numbers.
''' </summary>
Class HashClass
    Private Const _charList As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Private Shared ReadOnly _charArray As Char() = _charList.ToCharArray()

    ''' <summary>
    ''' Use to convert a base36 string to a decimal number.
    ''' </summary>
    ''' <param name="input">base36 string.</param>
    ''' <returns>Decimal number.</returns>
    Public Shared Function Decode(ByVal input As String) As Long
        Dim ret As Long = 0
        Dim pow As Double = 0
        For i As Integer = input.Length - 1 To 0 Step -1
            Dim c As Char = input.Chars(i)
            Dim index As Integer = _charList.IndexOf(c)

            If index > -1 Then
                ret = ret + index * CLng(Math.Pow(_charList.Length, pow))
            Else
                Return -1
            End If

            pow += 1
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Use to convert an unsigned long number into a base36 string.
    ''' </summary>
    Public Shared Function Encode(ByVal input As ULong) As String
        Dim builder As New StringBuilder()

        Do
            builder.Append(_charArray(CInt(input Mod _charList.Length)))
            input = input \ CULng(_charList.Length)
        Loop While input <> 0

        Return Reverse(builder.ToString())
    End Function

    Private Shared Function Reverse(ByVal s As String) As String
        Dim charArray As Char() = DirectCast(s.ToCharArray, Char())
        Array.Reverse(charArray)
        Return New String(charArray)
    End Function
End Class
