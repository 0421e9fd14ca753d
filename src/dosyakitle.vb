Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Text
Public Class dosyakitle


#Region "CONNEXTIONSTRİNG ŞİFRELEME ALMA"


    ''' <summary>
    ''' Decrypts the ciphertext part of input, using the MD5 hash of the embedded passphrase as the
    ''' key; any failure is swallowed and the function returns Nothing.
    ''' </summary>
    Function connextionstrin_ver(ByVal input As String) As String

        Dim RM As New RijndaelManaged()
        Dim key As Byte()
        Dim DataByte As Byte()
        Dim Output As String
        Dim HashProvider As New MD5CryptoServiceProvider()
        Dim Desifre As String
        Output = ""

        ' Example with xxss = 3 and yyss = 4: characters 4-7 are the passphrase, and characters
        ' 1-3 plus up to xxww characters from position 8 are the Base64 ciphertext.
        Desifre = Mid(input, xxss + 1, yyss).Trim
        input = Mid(input, 1, xxss).Trim & Mid(input, yyss + xxss + 1, xxww).Trim
        Try

            key = New Byte(0 To 31) {}
            Dim InputBytes As Byte() = HashProvider.ComputeHash(System.Text.Encoding.ASCII.GetBytes(Desifre))
            Array.Copy(InputBytes, 0, key, 0, 16)
            ' The second copy starts at index 15 and overwrites byte 15, so bytes 0-14 hold hash
            ' bytes 0-14, bytes 15-30 hold the full hash, and byte 31 stays zero.
            Array.Copy(InputBytes, 0, key, 15, 16)

            RM.Key = key
            RM.Mode = CipherMode.ECB

            Dim DESEncrypter As ICryptoTransform = RM.CreateDecryptor
            DataByte = Convert.FromBase64String(input)
            Output = System.Text.Encoding.ASCII.GetString(DESEncrypter.TransformFinalBlock(DataByte, 0, DataByte.Length))
            Return Output
        Catch ex As Exception

        End Try

    End Function

#End Region


End Class
