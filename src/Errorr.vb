Imports System.IO
Imports System.Net.Mail


Public Class Errorr
    ' Declaration of varibles .
    Private filePath As String
    Private fileStream As FileStream
    Private streamWriter As StreamWriter

    Sub OpenFile()
        ' Specifying the path where the Error.txt file has to be created


        Dim filePath As String = resim_yolu & "Error.txt"

        ' If the file exists then open the file 
        ' Else, create a new file then open it


        If File.Exists(filePath) Then

            fileStream = New FileStream(filePath, FileMode.Append, FileAccess.Write)

        Else

            fileStream = New FileStream(filePath, FileMode.Create, FileAccess.Write)

        End If


        ' Initializing the StreamWriter with fileStream object

        streamWriter = New StreamWriter(fileStream)

    End Sub


    Sub WriteLog(ByVal hata As String, Optional ByVal Nerden As String = "")

        ' Call the file open method

        OpenFile()

        ' Write information to the file

        hata = Date.Now & "   " & vbNewLine & _CpuId & vbNewLine & hata & vbNewLine & Nerden
        streamWriter.WriteLine(hata)

        CloseFile()

    End Sub


    Sub CloseFile()
        ' Closing fileStream object and streamWriter object
        streamWriter.Close()
        fileStream.Close()
    End Sub

    Public Sub mail_send()

        If internet_baglantisi_varmi() Then
            Dim dosya_adi As String = resim_yolu & "Error.txt"

            If IO.File.Exists("Error.txt") Then
                IO.File.Delete("Error.txt")
            End If

            If IO.File.Exists(dosya_adi) Then

                IO.File.Copy(dosya_adi, "Error.txt")

                Dim smtpClient As New SmtpClient

                smtpClient.Credentials = New System.Net.NetworkCredential("errorlog@sender.example", Configuration.ConfigurationManager.AppSettings("SmtpSifre"))
                smtpClient.EnableSsl = True
                smtpClient.Port = Configuration.ConfigurationManager.AppSettings("SmtpPort")
                smtpClient.Host = Configuration.ConfigurationManager.AppSettings("SmtpSunucusu")
                Dim mail As New MailMessage

                mail.From = New MailAddress("errorlog@sender.example")

                mail.To.Add("support@vendor.example")


                mail.Subject = _AD_

                mail.Body = _ADRES_ & vbNewLine & _IL_ & vbNewLine & _ILCE_
                Dim ekler As New Attachment("Error.txt")

                mail.Attachments.Add(ekler)

                Try
                    smtpClient.Send(mail)
                    IO.File.Delete(dosya_adi)

                Catch ex As Exception
                Finally
                    mail.Dispose()
                    smtpClient.Dispose()
                End Try
            End If
        End If
    End Sub

End Class
