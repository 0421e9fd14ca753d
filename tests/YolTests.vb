Imports System.Threading
Imports Xunit
Imports IXVERA

''' <summary>
''' The drive folders of the program (C:\Yaz for the spool files, C:\YEDEK for the backup) under
''' Mono: drive C is the folder "C:" in the working directory, as stubs/baslat.sh runs the program.
''' </summary>
Public Class YolTests

    <Fact>
    Public Sub Z_raporu_dosyasi_her_satiri_tutar()
        IO.Directory.CreateDirectory("C:/Yaz")
        Dim not_ As String = "ynot" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim ekran As New gunlukSatis
        ' the open day (ZNO 0) is only read, nothing is stamped
        ekran.RaporVer(0, not_, gunlukSatis.yazdirmaSekli.urunlu, "zraporu")
        Dim satirlar() As String = IO.File.ReadAllLines("C:/Yaz/adisyon")
        Assert.Equal("20]B]CYDAZO POS", satirlar(0).TrimEnd())
        Assert.Equal("10]B]" & not_, satirlar(satirlar.Length - 1).TrimEnd())
        ekran.Dispose()
        IO.File.Delete("C:/Yaz/adisyon")
    End Sub

    <Fact>
    Public Sub Yedek_bak_dosyasini_bulur_ve_sikistirir()
        ' yedek_al writes on the main form's exit button: start-up through giris, the seed staff
        ' account answering the password
        ' the password is asked when the pictures are fetched, back on this thread
        Dim onceki_baglam As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        genleDegiskenler.personel_ID = 0
        Dim saat As Windows.Forms.Timer = oturum_acan()
        Dim ana As giris = Global.IXVERA.My.MyProject.Forms.giris
        Dim bitis As Date = Now.AddSeconds(60)
        While genleDegiskenler.personel_ID = 0 AndAlso Now < bitis : Application.DoEvents() : Thread.Sleep(20) : End While
        saat.Stop()
        genleDegiskenler.YEDEKYOLU = "C"
        ' C:\Yedek and C:\YEDEK are one folder on Windows; here the backup may land in either
        Dim zipler As Func(Of String()) = Function() IO.Directory.GetDirectories("C:").Where(Function(d) IO.Path.GetFileName(d).ToUpperInvariant() = "YEDEK").SelectMany(Function(d) IO.Directory.GetFiles(d)).ToArray()
        Dim onceki() As String = zipler()
        sikistirma.yedek_al()
        Dim yeni() As String = zipler().Except(onceki).ToArray()
        Assert.Single(yeni)
        Assert.EndsWith(".zip", yeni(0))
        Dim acik As New IO.MemoryStream
        Using akis As New IO.Compression.GZipStream(IO.File.OpenRead(yeni(0)), IO.Compression.CompressionMode.Decompress)
            akis.CopyTo(acik)
        End Using
        Assert.True(acik.Length > 0)
        IO.File.Delete(yeni(0))
        Global.IXVERA.My.MyProject.Forms.giris = Nothing
        SynchronizationContext.SetSynchronizationContext(onceki_baglam)
    End Sub
End Class
