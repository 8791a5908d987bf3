Imports System.Security.Cryptography
Imports System.Text
Module MD5Convert
    ''' <summary>
    ''' Returns 32 lowercase hex characters; Encoding.Default ties the result to the system code
    ''' page.
    ''' </summary>
    Public Function getMd5Hash(ByVal input As String) As String
        Dim md5Hash As MD5 = MD5.Create()

        Dim data As Byte() = md5Hash.ComputeHash(Encoding.Default.GetBytes(input))
        Dim sBuilder As New StringBuilder()
        Dim i As Integer

        For i = 0 To data.Length - 1
            sBuilder.Append(data(i).ToString("x2"))
        Next


        Return sBuilder.ToString()

    End Function

End Module
