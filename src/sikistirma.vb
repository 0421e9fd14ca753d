''' <summary>
''' Backs up the CYDAZO database to a timestamped .bak file by running a BACKUP statement through a
''' connection to master. If the DAL call returns 2, it compresses that file with GZip into a
''' same-named .zip and deletes the .bak. Progress text goes to `giris.yedeklecik`, with `DoEvents`
''' so the label repaints before each blocking step. `zip_yap` streams the file in fixed-size
''' chunks, so large backups are never loaded whole.
''' </summary>
Module sikistirma
    Sub yedek_al()
        giris.yedeklecik.Font = New Drawing.Font("Arial", 12, FontStyle.Bold)
        giris.yedeklecik.Text = dil_Sec.MsgBox_Mesaj(giris, "yedekaliniyor")
        ' Lets the label repaint before the backup, which blocks the UI thread.
        Application.DoEvents()
        Dim dal As New DAL
        Dim kayitII As String
        Dim kayitI As String
        ' Only the first `;`-separated segment is kept. It is then combined with the master
        ' catalog and integrated security, so the backup runs through master whatever catalog or
        ' credentials the original string named.
        Dim myArray() As String = Split(Configuration.ConfigurationManager.ConnectionStrings("SQL").ConnectionString, ";")

        ' Separators and spaces are stripped from the current timestamp, so a time such as
        ' "13:45:10" contributes "134510". This makes each backup name unique to the second.
        Dim sonek As String = Date.Now.ToString.Replace(":", "").Replace("/", "").Replace(".", "").Replace(" ", "")
        kayitII = "BACKUP DATABASE CYDAZO TO DISK = '" & YEDEKYOLU & ":\YEDEK\CYDAZO" & sonek & ".bak' WITH INIT ,NOUNLOAD ,Name = 'CYDAZO backup',NOSKIP ,STATS = 10,NOFORMAT"
        kayitI = myArray(0) & ";Initial Catalog=master;Integrated Security=True"

        Dim donen As Integer = dal.varmi_master(kayitII, kayitI)
        ' Compression and deletion run only for the return value 2. Any other value leaves no .zip
        ' and keeps any .bak.
        If donen = 2 Then
            giris.yedeklecik.Text = dil_Sec.MsgBox_Mesaj(giris, "yedesikistiriyor")
            Application.DoEvents()
            zip_yap(IO.Path.GetFullPath(YEDEKYOLU & ":\YEDEK\CYDAZO" & sonek & ".bak"), YEDEKYOLU & ":\YEDEK\CYDAZO" & sonek & ".zip")
            ' The .bak is removed once compressed. `File.Delete` does not raise an error if the
            ' file does not exist.
            IO.File.Delete(IO.Path.GetFullPath(YEDEKYOLU & ":\YEDEK\CYDAZO" & sonek & ".bak"))
        End If
    End Sub

    Private Sub zip_yap(ByVal hangi_dosyayi As String, ByVal hangiisimle As String)
        Dim StreamReder As IO.FileStream
        If IO.File.Exists(hangi_dosyayi) Then
            Dim ByteDizi() As Byte
            ' Creates or overwrites the output before the source is opened.
            Dim DosyaYaz As New IO.FileStream(hangiisimle, IO.FileMode.Create)
            Dim Sikistir As IO.Compression.GZipStream = Nothing
            Try
                ' `leaveOpen` is True, so `DosyaYaz` must be closed separately. The `finally`
                ' closes the GZip stream first so its trailing data is flushed before the file
                ' closes.
                Sikistir = New IO.Compression.GZipStream(DosyaYaz, IO.Compression.CompressionMode.Compress, True)
                StreamReder = New IO.FileStream(hangi_dosyayi, IO.FileMode.Open)
                Try
                    ' A buffer of 81920 bytes. The loop copies until `Read` returns 0 at end of
                    ' file.
                    ReDim ByteDizi(81919)
                    Dim DosyayooYaz As Integer
                    DosyayooYaz = StreamReder.Read(ByteDizi, 0, ByteDizi.Length)
                    While DosyayooYaz > 0
                        Sikistir.Write(ByteDizi, 0, DosyayooYaz)
                        DosyayooYaz = StreamReder.Read(ByteDizi, 0, ByteDizi.Length)
                    End While
                Finally
                    StreamReder.Close()
                End Try
            Finally
                Try
                    If Sikistir IsNot Nothing Then Sikistir.Close()
                Finally
                    DosyaYaz.Close()
                End Try
            End Try
        End If
    End Sub

    Private Sub Zip_Ac(ByVal hangi_dosyayi As String, ByVal hangiisimle As String)
        Dim StreamReder As IO.FileStream
        If IO.File.Exists(hangi_dosyayi) Then
            StreamReder = New IO.FileStream(hangi_dosyayi, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            Dim CozuCU As New IO.Compression.GZipStream(StreamReder, IO.Compression.CompressionMode.Decompress)
            Dim Geciciindex As Integer = 0
            Dim buffer(99) As Byte
            Dim toplamokunansayisi As Integer = 0
            While (True)
                Dim OkunanSayisi = CozuCU.Read(buffer, 0, 100)
                If (OkunanSayisi = 0) Then
                    Exit While
                End If
                Geciciindex += OkunanSayisi
                toplamokunansayisi += OkunanSayisi
            End While
            CozuCU.Close()

            StreamReder = New IO.FileStream(hangi_dosyayi, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            CozuCU = New IO.Compression.GZipStream(StreamReder, IO.Compression.CompressionMode.Decompress)

            Dim ZipBir(toplamokunansayisi - 1) As Byte
            Dim okunan As Integer = 0
            While okunan < toplamokunansayisi
                Dim parca As Integer = CozuCU.Read(ZipBir, okunan, toplamokunansayisi - okunan)
                If parca = 0 Then
                    Exit While
                End If
                okunan += parca
            End While

            Dim DosyayaYaz As New IO.FileStream(hangiisimle, IO.FileMode.CreateNew)
            DosyayaYaz.Write(ZipBir, 0, ZipBir.Length)
            DosyayaYaz.Close()
            CozuCU.Close()
            StreamReder.Close()
        End If
    End Sub
End Module
