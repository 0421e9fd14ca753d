Imports System.Reflection

''' <summary>The forms' resources (string table, per-form images and texts) through the forms themselves.</summary>
Public Class ResourceTests

    ' webcam's Load calls the Windows capture driver (avicap32), which Mono does not have.
    Private Shared ReadOnly acilmayan As String() = {"webcam"}

    <Fact>
    Public Sub Her_form_kurulur_acilir_ve_Turkce_basliklarini_gosterir()
        Dim hatalar As New List(Of String)
        Dim simdiki As String = ""
        ' An exception in a Load reaches Application.ThreadException under Mono.
        Dim hata_yakala As Threading.ThreadExceptionEventHandler = Sub(s, e) hatalar.Add(simdiki & ": " & e.Exception.ToString())
        ' Messages a Load opens with ShowDialog are closed, as a user would; the lock screen only
        ' opens to a staff password, the seed account's. Forms of other tests' threads are left alone.
        Dim kapatici As New Timer With {.Interval = 200}
        AddHandler kapatici.Tick, Sub()
                                      For Each acik As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                          If acik.InvokeRequired Then Continue For
                                          If TypeOf acik Is sifre AndAlso acildi(acik) Then
                                              CType(acik, sifre).sifreText.Text = "1234"
                                              CType(acik, sifre).okbtn.PerformClick()
                                          ElseIf acik.Modal AndAlso acildi(acik) Then
                                              acik.Close()
                                          End If
                                      Next
                                  End Sub
        AddHandler Application.ThreadException, hata_yakala
        ' The price names the start-up reads (FIYAT1…FIYAT5 grid headers), and the images beside
        ' the test assembly, since the test host's start-up path is elsewhere.
        Call New DAL().hastable_doldur("SELECT ID,AD FROM FIYATADLARI", fiyat_isimleri)
        resim_yolu = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RESIM") & IO.Path.DirectorySeparatorChar
        kapatici.Start()
        Try
            Dim formlar = GetType(Language).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing)
            Assert.True(formlar.Count() > 50)
            For Each tip As Type In formlar
                simdiki = tip.Name
                Try
                    Using f As Form = CType(Activator.CreateInstance(tip), Form)
                        If Not acilmayan.Contains(tip.Name) Then
                            cagiran_gibi_hazirla(f)
                            f.Show()
                            Application.DoEvents()
                            ' The main window's start-up ends by asking for the password: wait for it
                            ' here, so the login does not open later inside another test.
                            Dim bitis As Date = Now.AddSeconds(60)
                            While TypeOf f Is giris AndAlso CType(f, giris).sabitleriOku.IsBusy AndAlso Now < bitis
                                Application.DoEvents() : Threading.Thread.Sleep(20)
                            End While
                            ' A close label or button on show is captioned from the string table.
                            For Each kapat As Control In f.Controls.Find("kapat", True)
                                If kapat.Visible AndAlso kapat.Text <> "Kapat" Then hatalar.Add(tip.Name & ": kapat shows '" & kapat.Text & "'")
                            Next
                        End If
                    End Using
                Catch ex As Exception
                    hatalar.Add(tip.Name & ": " & If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex).ToString())
                End Try
            Next
        Finally
            kapatici.Stop()
            RemoveHandler Application.ThreadException, hata_yakala
        End Try
        Assert.True(hatalar.Count = 0, String.Join(vbLf, hatalar))
    End Sub

    ' What the callers set before they show these dialogs.
    Private Shared Sub cagiran_gibi_hazirla(ByVal f As Object)
        Select Case f.GetType().Name
            Case "mesajBoxfrm" : f.Mesaj_text = "silmekistediginizdeneminmisiniz"
            Case "urunNotuSec" : f.rs = New DAL().data_redaer("SELECT ID, ADI, EKFIYAT FROM YEMEKNOTLARI")
            Case "urunSecimleri" : f.rs = New DAL().data_redaer("SELECT STOK.ADI, MENU.BARKOD, MENU.FIYAT FROM MENU LEFT OUTER JOIN STOK ON MENU.STOKID = STOK.ID")
        End Select
    End Sub

    <Fact>
    Public Sub Kart_musterisine_evlilik_yildonumunde_kutlama_verilir()
        Dim dal As New DAL
        Dim kartNo As String = "EV" & DateTime.Now.Ticks.ToString().Substring(8)
        Dim musteri As New Hashtable From {{"ID", "0"}, {"TURU", 1}, {"ADI", "Evlilik Yıldönümü"}, {"MUSTERIKARTNO", kartNo},
            {"DOGUMTARIHI", Date.Today.AddDays(1).AddYears(-30)}, {"EVLILIKTARIHI", Date.Today.AddYears(-4)}, {"INDIRIM", 0}, {"LIMIT", 1000}}
        dal.row_Save("CARI", musteri, DAL.Tur.Kaydet)
        Dim id As String = dal.E
        Assert.NotEqual("E", id)
        Try
            EVLILIKTARIHI = ""
            Dim cari As New cariBilgileri
            cari.KARTNO = kartNo
            Assert.Equal(CInt(id), cari.CARIID)
            Assert.Equal("Evlilik yıldönümünüz kutlu olsun", EVLILIKTARIHI)
            Assert.Equal("", DOGUMTARIHI)
        Finally
            dal.row_Save("CARI", New Hashtable From {{"ID", id}}, DAL.Tur.Sil)
        End Try
    End Sub
End Class
