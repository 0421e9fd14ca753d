''' <summary>
''' Downloads a fixed set of image and report files from the `net_dosya_yolu` location into local
''' folders, but only when `genleDegiskenler.internet_baglantisi_varmi` is true. Each file is
''' fetched only if its local copy is missing. Download errors are swallowed, so a file that fails
''' stays missing and is attempted again on the next call.
''' </summary>
Public Class nettenDosyaAl
    Public Sub resimleri_indir()
        If (genleDegiskenler.internet_baglantisi_varmi) Then
            kontrol("anaekran.png")
            kontrol("bosSandalye.png")
            kontrol("dikdortgen_Masa.png")
            kontrol("dolumasa.png")
            kontrol("doluSandalye.png")
            kontrol("garson.png")
            kontrol("kisi.png")
            kontrol("logo.png")
            kontrol("sure.png")
            kontrol("toplammasa.png")
            kontrol("tutar.png")
            kontrol("yuvarlak_Masa.png")
            kontrol("keyboard.png")
            kontrol("sabitler.png")
            kontrol("kullanici.png")
            kontrol("hesapmakinasi.png")
            kontrol("servis.png")
            kontrol("servis2.png")

            kontrolRapor("raf.txt")
            kontrolRapor("urun.txt")
            kontrolRapor("barkodRaf.txt")
            kontrolRapor("cariextre.txt")
            kontrolRapor("teraziueunleri.txt")
            kontrolRapor("vizyon1.txt")
            kontrolRapor("vizyon2.txt")
            kontrolRapor("vizyon4.txt")
        End If
    End Sub

    Private Sub kontrol(ByVal DosyaAdi As String)
        If Not IO.File.Exists(resim_yolu + DosyaAdi) Then
            Try
                My.Computer.Network.DownloadFile(net_dosya_yolu + DosyaAdi, resim_yolu + DosyaAdi)
            Catch ex As Exception
                ex.Data.Clear()
            End Try
        End If
    End Sub
    Private Sub kontrolRapor(ByVal DosyaAdi As String)
        ' `Replace` changes every "txt" in the name, so "urun.txt" is downloaded but stored and
        ' checked as "urun.frx". Because the existence check and the save use the same converted
        ' name, a file already present is skipped next time.
        If Not IO.File.Exists(rapor_yolu + DosyaAdi.Replace("txt", "frx")) Then
            Try
                My.Computer.Network.DownloadFile(net_dosya_yolu + DosyaAdi, rapor_yolu + DosyaAdi.Replace("txt", "frx"))
            Catch ex As Exception
                ex.Data.Clear()
            End Try
        End If
    End Sub

End Class
