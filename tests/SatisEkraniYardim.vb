Imports System.Reflection
Imports System.Windows.Forms
Imports IXVERA

''' <summary>What the form tests share: a handler of a form called by name, a wait that keeps the forms' messages running, the staff login answered and a grid cell typed into.</summary>
Module SatisEkraniYardim
    Sub Cagir(ByVal nesne As Object, ByVal yontem As String, ParamArray ByVal degerler() As Object)
        nesne.GetType().GetMethod(yontem, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(nesne, degerler)
    End Sub

    Sub Bekle(ByVal kosul As Func(Of Boolean))
        Dim son As Date = Date.Now.AddSeconds(60)
        While Not kosul() AndAlso Date.Now < son
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(kosul())
    End Sub

    ''' <summary>
    ''' True once the form is on screen and its Load has ended, the moment a user can answer it: Mono
    ''' raises Shown right after Load and notes it in the form's field shown_raised. A timer that
    ''' answers a dialog before that may tick in a DoEvents of its Load, before its controls exist.
    ''' </summary>
    Function acildi(ByVal frm As Form) As Boolean
        Return frm.Visible AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
    End Function

    ''' <summary>Logs in with the seed staff password (README) whenever the login screen is up.</summary>
    Function oturum_acan() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As sifre In Application.OpenForms.OfType(Of sifre)().ToList()
                                   If Not f.InvokeRequired AndAlso acildi(f) Then
                                       f.sifreText.Text = "1234"
                                       f.okbtn.PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Every control of a form or panel, however deep, parents before their children.</summary>
    Function tum_kontroller(ByVal ana As Control) As IEnumerable(Of Control)
        Dim liste As New List(Of Control)
        For Each c As Control In ana.Controls
            liste.Add(c)
            liste.AddRange(tum_kontroller(c))
        Next
        Return liste
    End Function

    ''' <summary>A click on a grid's cell as the mouse gives it.</summary>
    Sub hucreye_tikla(ByVal g As DataGridView, ByVal sutun As Integer, ByVal satir As Integer)
        Dim yer As Rectangle = g.GetCellDisplayRectangle(sutun, satir, False)
        GetType(DataGridView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {New MouseEventArgs(MouseButtons.Left, 1, yer.X + 5, yer.Y + 5, 0)})
    End Sub

    ''' <summary>Fills a grid's cell as a user does: a click on it, then hucreye_yaz.</summary>
    Sub hucreye_gir(ByVal g As DataGridView, ByVal sutun As Integer, ByVal satir As Integer, ByVal deger As Object, ByVal tus As Keys)
        hucreye_tikla(g, sutun, satir)
        hucreye_yaz(g, deger, tus)
    End Sub

    ''' <summary>Edits the grid's current cell as a user does: the value typed (or chosen in a combo cell bound to a list, which commits the choice), then the key that ends it.</summary>
    Sub hucreye_yaz(ByVal g As DataGridView, ByVal deger As Object, ByVal tus As Keys)
        g.BeginEdit(True)
        If TypeOf g.EditingControl Is ComboBox AndAlso CType(g.EditingControl, ComboBox).DataSource IsNot Nothing Then CType(g.EditingControl, ComboBox).SelectedValue = deger : Cagir(g.EditingControl, "OnSelectionChangeCommitted", EventArgs.Empty) Else g.EditingControl.Text = deger.ToString
        g.EditingControl.PreProcessMessage(Message.Create(g.EditingControl.Handle, &H100, New IntPtr(tus), IntPtr.Zero))
        Application.DoEvents()
    End Sub
End Module

''' <summary>
''' The program as the sales-screen and payment tests start it: giris reads the constants in the
''' background and asks for the password, staff 1234 logs in; then the sales screen's default
''' instance, opened, scanned into and closed again at the end of each test.
''' </summary>
Public MustInherit Class SatisEkraniTabani
    Implements IDisposable

    <ThreadStatic> Private Shared baslatildi As Boolean
    Protected ReadOnly d As New DAL
    ''' <summary>The prefix of the test's barcodes (its first digit tells the test classes apart).</summary>
    Protected ReadOnly on_ek As String
    Protected ReadOnly bekleyenler As New List(Of Timer)
    Protected f As satisEkrani

    Protected Sub New(ByVal on_ek_rakami As String)
        on_ek = on_ek_rakami & New Random().Next(100000, 999999).ToString()
        ' Background workers and dialogs of the program complete on this thread's message loop.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        If Not baslatildi Then
            ' The folders beside the program, here beside the tests rather than the test host.
            resim_yolu = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RESIM") & IO.Path.DirectorySeparatorChar
            rapor_yolu = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RAPOR") & IO.Path.DirectorySeparatorChar
            Cevapla(Of sifre)(Sub(s)
                                  s.sifreText.Text = "1234"
                                  s.okbtn.PerformClick()
                              End Sub)
            Dim g As giris = Global.IXVERA.My.MyProject.Forms.giris
            Bekle(Function() Not g.sabitleriOku.IsBusy AndAlso personel_Sifre = "1234")
            ' Detached, not only stopped: its printing worker starts it again when it ends, and
            ' would print (and delete) the kitchen files the tests look for.
            If g.timer1 IsNot Nothing Then g.timer1.Stop()
            g.timer1 = Nothing
            baslatildi = True
        End If
        ' The culture giris gives the program's thread (file names and amounts depend on it); a
        ' test may run on another thread than the one that started the program.
        Dim kultur As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture("tr-TR")
        kultur.NumberFormat.NumberDecimalSeparator = "."
        kultur.NumberFormat.NumberGroupSeparator = ","
        Threading.Thread.CurrentThread.CurrentCulture = kultur
        RESTORANTMI = False
    End Sub

    ''' <summary>Stops the dialog answers and clears and closes the screen; a test class then removes its rows.</summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each z As Timer In bekleyenler
            z.Dispose()
        Next
        If f IsNot Nothing AndAlso Not f.IsDisposed Then
            f.yeni_ekran()
            f.Close()
        End If
    End Sub

    ''' <summary>A product's barcode: the test prefix and the code.</summary>
    Protected Function Barkod(ByVal kod As String) As String
        Return on_ek & Asc(kod).ToString("000")
    End Function

    ''' <summary>Opens the sales screen as the POS button of giris does, without blocking.</summary>
    Protected Function Ac() As satisEkrani
        ' Each test starts on a new screen, not on one an earlier test left open.
        If f Is Nothing Then Global.IXVERA.My.MyProject.Forms.satisEkrani = Nothing
        f = Global.IXVERA.My.MyProject.Forms.satisEkrani
        f.Show()
        Application.DoEvents()
        Bekle(Function() Not f.WF.IsBusy)
        Return f
    End Function

    ''' <summary>A scanner on the sales screen: the digits as key presses, then Enter.</summary>
    Protected Sub Okut(ByVal kod As String)
        For Each c As Char In kod
            Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.D0 + (Asc(c) - Asc("0"c))))
        Next
        Cagir(f, "satisEkrani_KeyDown", f, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Answers the next dialog of type T once it has loaded and is shown (its modal loop runs the timer).</summary>
    Protected Sub Cevapla(Of T As Form)(ByVal islem As Action(Of T))
        Dim z As New Timer With {.Interval = 100}
        bekleyenler.Add(z)
        AddHandler z.Tick, Sub()
                               Dim acik As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) acildi(x))
                               If acik IsNot Nothing Then
                                   z.Stop()
                                   islem(acik)
                               End If
                           End Sub
        z.Start()
    End Sub
End Class
