''' <summary>
''' Builds a settings window whose twelve tab pages each host a form embedded as a child control. On
''' load, six forms referenced by name and six new parametlerfRM editors are made non-top-level,
''' docked to fill their tab page and shown. Each parametlerfRM editor is pointed at a different
''' table through Tablosu. Each tab caption is fetched from dil_Sec by a text key. Dragging on
''' ayarlarbtn moves the window, and kapat closes it.
''' </summary>
Public Class ayarlarFrm

    Private Sub ayarlarFrm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' A failing step does not stop the remaining tabs from being built. Any recorded error is
        ' logged once, after the last tab.
        On Error Resume Next
        Dim birimFRm As parametlerfRM
        Dim dal As New DAL
        Dim language As New Language
        language.dilSecimi(Me)
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; otherwise WinForms throws an exception when it is added.
        sabitler.TopLevel = False
        ' Fill docking makes the embedded form resize with its tab page.
        sabitler.Dock = DockStyle.Fill
        TabPage1.Controls.Add(sabitler)
        sabitler.Show()
        TabPage1.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "sabitler")
        kasayarlari.TopLevel = False
        kasayarlari.Dock = DockStyle.Fill
        TabPage2.Controls.Add(kasayarlari)
        kasayarlari.Show()
        TabPage2.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "kasaayarlari")
        lokasyon.TopLevel = False
        lokasyon.Dock = DockStyle.Fill
        TabPage3.Controls.Add(lokasyon)
        lokasyon.Show()
        TabPage3.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "lokasyon")
        Dim fiyatadlariFRm, iptalsebepleriFRm, departmanlarfrm, adisyonnotuFrm As parametlerfRM
        Dim parabirimlerifRM As parametlerfRM
        ' The same parametlerfRM editor is reused for six tables. Only Tablosu differs between
        ' them, so a new lookup tab needs only another block like this one, with its own table
        ' name and caption key.
        parabirimlerifRM = New parametlerfRM
        parabirimlerifRM.BackColor = Color.White
        parabirimlerifRM.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' The editor's own close button is hidden, so the embedded editor cannot close itself
        ' while it sits inside the tab; the settings window is closed instead.
        parabirimlerifRM.kapat.Visible = False
        parabirimlerifRM.Tablosu = "PARABIRIMLERI"
        parabirimlerifRM.TopLevel = False
        parabirimlerifRM.Dock = DockStyle.Fill
        TabPage4.Controls.Add(parabirimlerifRM)
        parabirimlerifRM.Show()
        TabPage4.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "parabirimleri")

        adisyonnotuFrm = New parametlerfRM
        adisyonnotuFrm.BackColor = Color.White
        adisyonnotuFrm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        adisyonnotuFrm.kapat.Visible = False
        adisyonnotuFrm.Tablosu = "ADISYONNOTLARI"
        adisyonnotuFrm.TopLevel = False
        adisyonnotuFrm.Dock = DockStyle.Fill
        TabPage5.Controls.Add(adisyonnotuFrm)
        adisyonnotuFrm.Show()
        TabPage5.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "adisyonnolari")
        promasyonFrm.TopLevel = False
        promasyonFrm.Dock = DockStyle.Fill
        TabPage6.Controls.Add(promasyonFrm)
        promasyonFrm.Show()
        TabPage6.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "promasyonlar")
        departmanlarfrm = New parametlerfRM
        departmanlarfrm.BackColor = Color.White
        departmanlarfrm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        departmanlarfrm.kapat.Visible = False
        departmanlarfrm.Tablosu = "DEPARTMAN"
        departmanlarfrm.TopLevel = False
        departmanlarfrm.Dock = DockStyle.Fill
        TabPage7.Controls.Add(departmanlarfrm)
        departmanlarfrm.Show()
        TabPage7.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "stokdepartmanlari")
        fiyatadlariFRm = New parametlerfRM
        fiyatadlariFRm.BackColor = Color.White
        fiyatadlariFRm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        fiyatadlariFRm.kapat.Visible = False
        fiyatadlariFRm.Tablosu = "FIYATADLARI"
        fiyatadlariFRm.TopLevel = False
        fiyatadlariFRm.Dock = DockStyle.Fill
        TabPage8.Controls.Add(fiyatadlariFRm)
        fiyatadlariFRm.Show()
        TabPage8.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "fiyatadlari")
        birimFRm = New parametlerfRM
        birimFRm.BackColor = Color.White
        birimFRm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        birimFRm.kapat.Visible = False
        birimFRm.Tablosu = "BIRIM"
        birimFRm.TopLevel = False
        birimFRm.Dock = DockStyle.Fill
        TabPage9.Controls.Add(birimFRm)
        birimFRm.Show()
        TabPage9.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "birimtanimlari")

        iptalsebepleriFRm = New parametlerfRM
        iptalsebepleriFRm.BackColor = Color.White
        iptalsebepleriFRm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        iptalsebepleriFRm.kapat.Visible = False
        iptalsebepleriFRm.Tablosu = "IPTALSEBEPLARI"
        iptalsebepleriFRm.TopLevel = False
        iptalsebepleriFRm.Dock = DockStyle.Fill
        TabPage10.Controls.Add(iptalsebepleriFRm)
        iptalsebepleriFRm.Show()
        TabPage10.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "iptalsebepleri")
        ililce.TopLevel = False
        ililce.Dock = DockStyle.Fill
        TabPage11.Controls.Add(ililce)
        ililce.Show()
        TabPage11.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "ililce")
        servis.TopLevel = False
        servis.Dock = DockStyle.Fill
        TabPage12.Controls.Add(servis)
        servis.Show()
        TabPage12.Text = dil_Sec.MsgBox_Mesaj(satisEkrani, "servis")
        ' Err.Number is non-zero here if a step above raised an error. The log entry joins the
        ' form name, "_load" and the error description.
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        ' Clearing Err keeps this error from being seen by later checks of Err.
        Err.Clear()
    End Sub

    Private Sub kapat_Click(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub ayarlarbtn_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ayarlarbtn.MouseDown
        ' The button holds mouse capture after the press. Releasing it lets the window take over
        ' the mouse for the move.
        ayarlarbtn.Capture = False
        ' 0xA1 is WM_NCLBUTTONDOWN and 2 is HTCAPTION. Passing this message to DefWndProc makes
        ' Windows treat the press as one on the title bar and start its usual window-move drag.
        Dim msg As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(Me.Handle, &HA1, New System.IntPtr(2), System.IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub
End Class
