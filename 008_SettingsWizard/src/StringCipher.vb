''' <summary>
''' How the database holds user names and passwords: the UTF-8 bytes reversed and each one
''' XORed with a fixed mask, then Base64. The empty string stays empty.
''' </summary>
Public Class StringCipher
    Private Const Mask As Byte = &H5A

    Public Function ScramblePlusBase64Encode(ByVal text As String) As String
        If text = String.Empty Then Return String.Empty
        Return Convert.ToBase64String(Scramble(System.Text.Encoding.UTF8.GetBytes(text)))
    End Function

    Public Function ScramblePlusBase64Decode(ByVal text As String) As String
        If text = String.Empty Then Return String.Empty
        Return System.Text.Encoding.UTF8.GetString(Scramble(Convert.FromBase64String(text)))
    End Function

    ' reversing and masking undoes itself
    Private Function Scramble(ByVal data() As Byte) As Byte()
        Array.Reverse(data)
        For i As Integer = 0 To data.Length - 1
            data(i) = data(i) Xor Mask
        Next
        Return data
    End Function
End Class
