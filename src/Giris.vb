Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.Globalization
Imports System.Configuration
Imports Microsoft.Win32

''' <summary>
''' Main start-up and dashboard form. The constructor prepares culture, updates, the database
''' connection and folders, and then starts the background jobs. Three pie charts are loaded by
''' background workers, and most buttons open a modal form through its default instance.
''' </summary>
Public Class giris
   Dim Hazir_lar As SqlDataReader
   ''' <summary>
   ''' Chart tables shared between each worker's DoWork, which fills the table off the UI thread,
   ''' and its RunWorkerCompleted, which binds it on the UI thread. Chart_Cilick also overwrites Dt1
   ''' synchronously.
   ''' </summary>
   Dim Dt1, Dt2, Dt3 As DataTable

   ''' <summary>
   ''' The steps run in a fixed order: culture, update check, database connection, the language
   ''' strings needed before InitializeComponent, folders, and then the background jobs. An End or
   ''' Application.Restart on the database path stops the constructor before the form is built.
   ''' </summary>
   Public Sub New()
      Dim A As New DAL
      Dim Dl As CultureInfo
      Dim k_adi As String = ""
      Dim k_adi2 As String = ""
      Dim Dil As String
      Dil = ConfigurationManager.AppSettings("Language").ToString
      ' The culture named in the app settings is kept, but its number and currency separators are
      ' forced to "." and ",". Parsing and formatting therefore give 1,234.5 whatever the
      ' language.
      Dl = CultureInfo.CreateSpecificCulture(Dil)
      Dl.NumberFormat.NumberDecimalSeparator = "."
      Dl.NumberFormat.NumberGroupSeparator = ","
      Dl.NumberFormat.CurrencyDecimalSeparator = "."
      Dl.NumberFormat.CurrencyGroupSeparator = ","
      Thread.CurrentThread.CurrentCulture = Dl
      If internet_baglantisi_varmi() = True Then
         Try
            ' DownloadFile refuses to overwrite an existing file by default, so stale copies are
            ' removed first.
            If My.Computer.FileSystem.FileExists(resim_yolu & "versiyon.txt") = True Then
               My.Computer.FileSystem.DeleteFile(resim_yolu & "versiyon.txt")
            End If
            If My.Computer.FileSystem.FileExists(resim_yolu & "data.txt") = True Then
               My.Computer.FileSystem.DeleteFile(resim_yolu & "data.txt")
            End If
            My.Computer.Network.DownloadFile(net_dosya_yolu & "versiyon.txt", resim_yolu & "versiyon.txt")
            My.Computer.Network.DownloadFile(net_dosya_yolu & "data.txt", resim_yolu & "data.txt")
            ' The downloaded version text is read as Windows-1254 and compared exactly. Any
            ' trailing newline or space makes it differ and launches GNC.exe.
            Dim b As New IO.FileStream(resim_yolu & "versiyon.txt", IO.FileMode.Open, IO.FileAccess.Read)
            Dim okuyak As New IO.StreamReader(b)
            okuyak = New IO.StreamReader(b, System.Text.Encoding.GetEncoding("windows-1254"))
            Dim dsz As String = okuyak.ReadToEnd()
            okuyak.Close()
            If dsz <> "1.0.0.37" Then
               ' GNC.exe is started alongside the application, and the constructor carries on
               ' without waiting for it.
               Process.Start(Environment.CurrentDirectory & "/GNC.exe")
            End If
         Catch ex As Exception
            ' Any failure in deleting, downloading or reading is swallowed, so start-up continues
            ' offline or with a failed update check.
            ex.Data.Clear()
         End Try
      End If
      A.Baglan()
      ' Instance discovery and database setup run only when the configured connection could not be
      ' opened.
      If A.con.State <> ConnectionState.Open Then
         Dim sqlKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server")
         Dim instances() As String = Nothing
         ' InstalledInstances is a multi-string registry value, read here as a String array. A
         ' missing key or value leaves instances Nothing, which leads to the no-SQL-Server
         ' message.
         If sqlKey IsNot Nothing Then instances = DirectCast(sqlKey.GetValue("InstalledInstances"), String())
         If instances IsNot Nothing AndAlso instances.Length > 0 Then
            ' Each iteration overwrites k_adi, so the last listed instance decides the server
            ' name. The default instance MSSQLSERVER is addressed by machine name alone; a named
            ' one, for example SQLEXPRESS, becomes MACHINE\SQLEXPRESS.
            For Each element As String In instances
               If element = "MSSQLSERVER" Then
                  k_adi = Environment.MachineName
               Else
                  k_adi = Environment.MachineName & "\" & element
               End If
            Next
         Else
            Using mesajBoxfrm : With mesajBoxfrm
                  .Mesaj_text = "sqlserveryok" : .sekli = mesajBoxfrm.tip.uyari : .ShowDialog()
               End With
            End Using
            End
         End If
         ' The check connects to master with Windows authentication, because the application
         ' database may not be attached yet.
         k_adi2 = "Data Source=" & k_adi & ";Initial Catalog=master;Integrated Security=True"
         Dim varmiSql As String = "SELECT name FROM sys.sysdatabases Where name='CYDAZO'"
         Dim sonucu As Integer = A.varmi_master(varmiSql, k_adi2)
         ' Return code 3 aborts start-up with a message. Code 1 only rewrites the connection
         ' string in the config. Code 2 attaches the data files and restarts so that the new
         ' config is read.
         If sonucu = 3 Then
            Using mesajBoxfrm : With mesajBoxfrm
                  .Mesaj_text = "sqlserverhata" : .sekli = mesajBoxfrm.tip.uyari : .ShowDialog()
               End With
            End Using
            End
         ElseIf sonucu = 1 Then
            A.updateConfigDosya("Data Source=" & k_adi & ";Initial Catalog=CYDAZO;Integrated Security=True")
         ElseIf sonucu = 2 Then
            ' Single quotes in the data folder path are doubled so the path stays inside the T-SQL
            ' string literals. For example, C:\O'Data\ becomes C:\O''Data\.
            Dim dataYoluSql As String = Replace(Data_yolu, "'", "''")
            varmiSql = "EXEC sp_attach_db 'CYDAZO','" & dataYoluSql & "CYDAZO.MDF','" & dataYoluSql & "CYDAZO_log.LDF'"
            A.varmi_master(varmiSql, k_adi2)
            A.updateConfigDosya("Data Source=" & k_adi & ";Initial Catalog=CYDAZO;Integrated Security=True")
            ' Application.Restart starts a fresh instance, and End then stops this one before
            ' InitializeComponent runs.
            Application.Restart()
            End
         End If
      End If
      ' These strings are fetched before InitializeComponent, so they are ready before any control
      ' is created.
      anakasaadi = dil_Sec.MsgBox_Mesaj(Me, "anakasa")
      pesinsatiscarisi = dil_Sec.MsgBox_Mesaj(Me, "pesinsatiscarisi")
      InitializeComponent()
      If My.Computer.FileSystem.DirectoryExists(IO.Path.GetFullPath("C:\Yaz")) = False Then
         My.Computer.FileSystem.CreateDirectory(IO.Path.GetFullPath("C:\Yaz"))
      End If
      If My.Computer.FileSystem.DirectoryExists(IO.Path.GetFullPath("C:\Aktar")) = False Then
         My.Computer.FileSystem.CreateDirectory(IO.Path.GetFullPath("C:\Aktar"))
      End If
      If My.Computer.FileSystem.DirectoryExists(resim_yolu) = False Then My.Computer.FileSystem.CreateDirectory(resim_yolu)
      If My.Computer.FileSystem.DirectoryExists(resim_yolu & "reklam") = False Then My.Computer.FileSystem.CreateDirectory(resim_yolu & "reklam")
      If My.Computer.FileSystem.DirectoryExists(resim_yolu & "Kart") = False Then My.Computer.FileSystem.CreateDirectory(resim_yolu & "Kart")
      If My.Computer.FileSystem.DirectoryExists(rapor_yolu) = False Then My.Computer.FileSystem.CreateDirectory(rapor_yolu)
      ' The image download runs in the background and is not awaited. data.txt is processed
      ' synchronously on the next lines.
      resimleri_indir.RunWorkerAsync()
      ' data.txt comes from the download above. It is replayed into the database once and then
      ' deleted, so the same rows are not saved again on the next start.
      If My.Computer.FileSystem.FileExists(resim_yolu & "data.txt") = True Then
         data_tamamla()
         My.Computer.FileSystem.DeleteFile(resim_yolu & "data.txt")
      End If
      ' The constants are read last. Its completion handler maximizes the form and opens the
      ' password dialog.
      sabitleriOku.RunWorkerAsync()
   End Sub
   ''' <summary>
   ''' Reads data.txt as Windows-1254 text and passes each "~~"-separated piece to DAL.kaydet_Satir.
   ''' </summary>
   Public Sub data_tamamla()
      Dim s As String
      Dim ap As New IO.FileStream(resim_yolu & "data.txt", IO.FileMode.Open, IO.FileAccess.Read)
      Dim yaz As New IO.StreamReader(ap)
      yaz = New IO.StreamReader(ap, System.Text.Encoding.GetEncoding("windows-1254"))
      s = yaz.ReadToEnd().ToString.Trim
      yaz.Close()
      ' An empty or whitespace-only file saves nothing.
      If s <> "" Then
         Dim bsn As New DAL
         Dim VBCROPF() As String = Split(s, "~~")
         ' The loop stops at Count - 2, so the text after the last "~~" is never saved. Each
         ' record must end with "~~". For example, "A~~B~~" splits into "A", "B" and "", and only
         ' A and B are saved.
         For I As Integer = 0 To VBCROPF.Count - 2
            bsn.kaydet_Satir(VBCROPF(I))
         Next
      End If
   End Sub
   ''' <summary>
   ''' Each time the form regains focus, any idle chart worker is restarted, so the three pies
   ''' refresh. In waiter-screen mode no charts are loaded.
   ''' </summary>
   Private Sub giris_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
      If GARSONEKRANI = True Then Exit Sub
      If mWorker1.IsBusy = False Then mWorker1.RunWorkerAsync()
      If mWorker2.IsBusy = False Then mWorker2.RunWorkerAsync()
      If mWorker3.IsBusy = False Then mWorker3.RunWorkerAsync()
   End Sub
   ''' <summary>
   ''' Handles an incoming caller ID. A number found in any of the three CARI phone columns opens
   ''' that account; an unknown number opens a new card prefilled with the number.
   ''' </summary>
   Private Sub AxCIDv51_OnCallerID(sender As Object, e As Axcidv5callerid.ICIDv5Events_OnCallerIDEvent) Handles AxCIDv51.OnCallerID
      Dim A As New DAL
      Dim id As String = ""
      Dim telnosu As String
      ' The phone number is converted to Long, which drops a leading zero. The mask then groups
      ' the digits, for example 05321234567 becomes 5321234567 and then "(532) 123-45-67".
      Dim countSayisi As Long = e.phoneNumber
      Dim sorgu As String
      telnosu = countSayisi.ToString("(###) ###-##-##")
      TELEFONU = telnosu
      ' The lookup matches the stored text exactly, so only numbers saved in this same mask format
      ' are found.
      sorgu = "SELECT ID FROM CARI WHERE (TELEFONCEP = '" & telnosu & "') OR (TELEFONEV = '" & telnosu & "') OR (TELEFONIS = '" & telnosu & "')"
      id = A.Degerver(sorgu).ToString
      ' An empty ID means no account matched, so a blank card is opened in package-service mode
      ' with the account type locked.
      If id = "" Then
         Dim Kr As New kart
         Kr.gelenCari_Id = 0
         Kr.carituru.Enabled = False
         Kr.paket_servistenmi = True
         Kr.Show()
         ' Mid is 1-based, so this tests the second character of the raw number. "05321234567" has
         ' "5" there and fills MaskedTextBox1; other numbers fill MaskedTextBox3.
         If Mid(e.phoneNumber.ToString, 2, 1) = "5" Then
            Kr.MaskedTextBox1.Text = telnosu
         Else
            Kr.MaskedTextBox3.Text = telnosu
         End If
      Else
         Dim arm As New arama
         arm.cari_ID = id
         arm.Show()
      End If
   End Sub

   ''' <summary>
   ''' Hidden keyboard shortcuts on the main form.
   ''' </summary>
   Private Sub giris_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      Dim A As New DAL
      Dim B As New bsn
      ' Left Windows key with Shift saves via kaydet_Satir_L, calls klasor_gizle and quits without
      ' the exit confirmation.
      If e.KeyCode = Keys.LWin AndAlso e.Shift = True Then
         A.kaydet_Satir_L()
         B.klasor_gizle("")
         Application.Exit()
      ElseIf e.Modifiers = Keys.Control Then
         If e.KeyCode = Keys.F12 Then
            Using ayarlarFrm : ayarlarFrm.ShowDialog() : End Using
         ElseIf e.KeyCode = Keys.A Then
            A.tum_masalari_kullanima_Ac()
         End If
      ElseIf e.Alt = True And e.KeyValue = 115 Then
         e.Handled = True
      End If
   End Sub

   ''' <summary>
   ''' Starts as a 600×60 bar; the Height &gt; 60 test in Label1_Click depends on this size. The
   ''' sabitleriOku completion handler later maximizes the form.
   ''' </summary>
   Private Sub Giris_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Dim dil As New Language
      dil.dilSecimi(Me)
      Me.Width = 600
      Me.Height = 60
      ikinciEkraniAc()
   End Sub
   Private Sub stok_Click(sender As System.Object, e As System.EventArgs) Handles stok.MouseClick
      Using stokFrm As New stokListesi : stokFrm.ShowDialog() : End Using
   End Sub

   Private Sub cari_Click(sender As System.Object, e As System.EventArgs) Handles kartlar.MouseClick
      ' The list form reads CARI_liste_SQL, so the query is set before ShowDialog.
      Using kartListe : CARI_liste_SQL = "SELECT * FROM CARI_LISTE ORDER BY ADI" : kartListe.ShowDialog() : End Using
   End Sub

   Private Sub ayarlar_btn_Click(sender As System.Object, e As System.EventArgs) Handles ayarlarbtn.MouseClick
      Using ayarlarFrm : ayarlarFrm.ShowDialog() : End Using
   End Sub

   ''' <summary>
   ''' Asks for confirmation through the shared message box. On OK, it disables the button to block
   ''' a second click, runs gosterge_Programacilis_kapanis and mail_send, closes the customer screen
   ''' and exits.
   ''' </summary>
   Private Sub cikis_Click(sender As System.Object, e As System.EventArgs) Handles cikis.MouseClick
      Dim kod As New Errorr
      mesajBoxfrm.Mesaj_text = "kaptmakistiyormusunuz"
      mesajBoxfrm.sekli = mesajBoxfrm.tip.soru
      mesajBoxfrm.ShowDialog()
      If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
         cikis.Enabled = False
         gosterge_Programacilis_kapanis()
         kod.mail_send()
         musteriekrani.Close()
         Application.Exit()
      End If
   End Sub

   Private Sub masa_Click(sender As System.Object, e As System.EventArgs) Handles servis.MouseClick
      masalarFrm.olay_Ne = masalarFrm.masa_acilisi_ne.Satisa_Git
      masalarFrm.Show()
   End Sub

   Private Sub pos_Click_1(sender As System.Object, e As System.EventArgs) Handles pos.MouseClick
      satisEkrani.ShowDialog()
   End Sub
   ''' <summary>
   ''' Sums ALACAK per payment type name for rows with ZNO = 0, excluding types 1, 9, 10 and 11.
   ''' HAVING drops types whose total is zero or less.
   ''' </summary>
   Private Sub mWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles mWorker1.DoWork
      ' Any query error is ignored, leaving Dt2 as it was, possibly Nothing; the completion
      ' handler then binds that.
      On Error Resume Next
      Dim bsn As New DAL
      Dim grfk As String = "SELECT SUM(CARIHESAP.ALACAK) AS ALACAK,ODEMETIPLARI.AD FROM CARIHESAP LEFT OUTER JOIN " & _
                           "ODEMETIPLARI ON CARIHESAP.ODEMETIPI = ODEMETIPLARI.ID WHERE (ODEMETIPLARI.ID<>1 AND ODEMETIPLARI.ID<>9 AND ODEMETIPLARI.ID<>10 AND ODEMETIPLARI.ID<>11) AND (CARIHESAP.ZNO = 0) GROUP BY ODEMETIPLARI.AD HAVING(SUM(CARIHESAP.ALACAK) > 0)"
      Dt2 = bsn.data_table(grfk, "GRF")
      Err.Clear()
   End Sub

   ''' <summary>
   ''' Rebuilds Chart2 from scratch on the UI thread. The series is renamed to a localized title, so
   ''' later lookups go through P.Name rather than "Series2".
   ''' </summary>
   Private Sub mWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mWorker1.RunWorkerCompleted
      On Error Resume Next
      Chart2.Series.Clear()
      Chart2.Series.Add("Series2")
      Chart2.DataSource = Dt2
      Dim P As Series = Chart2.Series("Series2")
      Dim A As ChartArea = Chart2.ChartAreas(0)
      P.ChartType = SeriesChartType.Pie
      P.Font = New Font("Arial", 9, FontStyle.Bold)
      P.LabelForeColor = Color.White
      A.BackColor = Chart2.BackColor
      P.Name = dil_Sec.MsgBox_Mesaj(Me, "odemetipleri")
      Chart2.Series(P.Name).XValueMember = "AD"
      Chart2.Series(P.Name).YValueMembers = "ALACAK"
      Chart2.Series(P.Name).AxisLabel = "AD"
      Chart2.Series(P.Name)("PieLabelStyle") = "Outside"
      Chart2.ChartAreas(0).Area3DStyle.Enable3D = True ' Pastayı dik göstermek için
      ' #PERCENT and #VALX are chart label keywords. Each slice shows its share of the total and
      ' the payment type name.
      Chart2.Series(0).Label = "#PERCENT" & vbCrLf & " #VALX"
      gun.Text = Date.Now.Date
      Err.Clear()
   End Sub
   ''' <summary>
   ''' Sums guest counts (KISI) in GECICIBASLIK per location name for Chart1.
   ''' </summary>
   Private Sub mWorker2_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles mWorker2.DoWork
      On Error Resume Next
      Dim bsn As New DAL
      Dim grfk As String = "SELECT SUM(GECICIBASLIK.KISI) AS KISI, LOKASYON.ADI FROM GECICIBASLIK LEFT OUTER JOIN " & _
                           "LOKASYON ON GECICIBASLIK.MASALOKASYONID = LOKASYON.ID GROUP BY LOKASYON.ADI"
      Dt1 = bsn.data_table(grfk, "GRF")
      Err.Clear()
   End Sub

   ''' <summary>
   ''' Chart1 is rebuilt the same way as Chart2 but bound to ADI/KISI. Its labels show the raw value
   ''' (#VALY) instead of a percentage.
   ''' </summary>
   Private Sub mWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mWorker2.RunWorkerCompleted
      On Error Resume Next
      Chart1.Series.Clear()
      Chart1.Series.Add("Series1")
      Chart1.DataSource = Dt1
      Dim P As Series = Chart1.Series("Series1")
      Dim A As ChartArea = Chart1.ChartAreas(0)
      P.ChartType = SeriesChartType.Pie
      P.Font = New Font("Arial", 9, FontStyle.Bold)
      P.LabelForeColor = Color.White
      A.BackColor = Chart1.BackColor
      P.Name = dil_Sec.MsgBox_Mesaj(Me, "odemetipleri")
      Chart1.Series(P.Name).XValueMember = "ADI"
      Chart1.Series(P.Name).YValueMembers = "KISI"
      Chart1.Series(P.Name).AxisLabel = "KISI"
      Chart1.Series(P.Name)("PieLabelStyle") = "Outside"
      Chart1.ChartAreas(0).Area3DStyle.Enable3D = True ' Pastayı dik göstermek için
      Chart1.Series(0).Label = "#VALY" & vbCrLf & " #VALX"
      Err.Clear()
   End Sub
   ''' <summary>
   ''' Runs synchronously on the UI thread when either chart is pressed. It sums TUTAR per location
   ''' but aliases it as KISI, so the same ADI/KISI binding switches Chart1 from guest counts to
   ''' amounts.
   ''' </summary>
   Private Sub Chart_Cilick()
      On Error Resume Next
      Dim bsn As New DAL
      Dim grfk As String = "SELECT SUM(GECICIBASLIK.TUTAR) AS KISI, LOKASYON.ADI FROM GECICIBASLIK LEFT OUTER JOIN " & _
                           "LOKASYON ON GECICIBASLIK.MASALOKASYONID = LOKASYON.ID GROUP BY LOKASYON.ADI"
      Dt1 = bsn.data_table(grfk, "GRF")
      Chart1.Series.Clear()
      Chart1.Series.Add("Series1")
      Chart1.DataSource = Dt1
      Dim P As Series = Chart1.Series("Series1")
      Dim A As ChartArea = Chart1.ChartAreas(0)
      P.ChartType = SeriesChartType.Pie
      P.Font = New Font("Arial", 9, FontStyle.Bold)
      P.LabelForeColor = Color.White
      A.BackColor = Chart1.BackColor
      P.Name = dil_Sec.MsgBox_Mesaj(Me, "odemetipleri")
      Chart1.Series(P.Name).XValueMember = "ADI"
      Chart1.Series(P.Name).YValueMembers = "KISI"
      Chart1.Series(P.Name).AxisLabel = "KISI"
      Chart1.Series(P.Name)("PieLabelStyle") = "Outside"
      Chart1.ChartAreas(0).Area3DStyle.Enable3D = True ' Pastayı dik göstermek için
      Chart1.Series(0).Label = "#VALY" & vbCrLf & " #VALX"
      ' Chart2 keeps its data, but its labels switch from percentages to raw totals.
      Chart2.Series(0).Label = "#VALY" & vbCrLf & " #VALX"
      Err.Clear()
   End Sub
   ''' <summary>
   ''' Loads SONZSATILANLAR for Chart3, which binds its ADI and ADET columns.
   ''' </summary>
   Private Sub mWorker3_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles mWorker3.DoWork
      On Error Resume Next
      Dim bsn As New DAL
      Dim grfk As String = "SELECT * FROM SONZSATILANLAR"
      Dt3 = bsn.data_table(grfk, "GRF")
      Err.Clear()
   End Sub
   Private Sub mWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mWorker3.RunWorkerCompleted
      On Error Resume Next
      Chart3.Series.Clear()
      Chart3.Series.Add("Series3")
      Chart3.DataSource = Dt3
      Dim P As Series = Chart3.Series("Series3")
      Dim A As ChartArea = Chart3.ChartAreas(0)
      P.ChartType = SeriesChartType.Pie
      P.Font = New Font("Arial", 9, FontStyle.Bold)
      P.LabelForeColor = Color.White
      ' The value label is turned off here and back on after the series is renamed and bound. The
      ' label format set below therefore applies.
      P.IsValueShownAsLabel = False
      A.BackColor = Chart3.BackColor
      P.Name = dil_Sec.MsgBox_Mesaj(Me, "odemetipleri")
      Chart3.Series(P.Name).XValueMember = "ADI"
      Chart3.Series(P.Name).YValueMembers = "ADET"
      Chart3.Series(P.Name).AxisLabel = "ADET"
      Chart3.Series(P.Name)("PieLabelStyle") = "Outside"
      Chart3.ChartAreas(0).Area3DStyle.Enable3D = True ' Pastayı dik göstermek için
      Chart3.Series(P.Name).IsValueShownAsLabel = True
      Chart3.Series(0).Label = "#VALY" & vbCrLf & " #VALX"
      Err.Clear()
   End Sub

   Private Sub resimleri_indir_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles resimleri_indir.DoWork
      Dim net As New nettenDosyaAl
      net.resimleri_indir()
   End Sub

   Private Sub raporlar_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles raporlar.MouseClick
      Using gunlukSatis : gunlukSatis.ShowDialog() : End Using
   End Sub

   Private Sub stokenvanterbtn_Click(sender As System.Object, e As System.EventArgs) Handles stokenvanterbtn.MouseClick
      Using stokEnvanter : stokEnvanter.ShowDialog() : End Using
   End Sub
   Private Sub kar_btn_Click(sender As System.Object, e As System.EventArgs) Handles karraporu.MouseClick
      Using karraporuFrm : karraporuFrm.ShowDialog() : End Using
   End Sub

   Private Sub gundurodemeyapmayancariler_Click(sender As System.Object, e As System.EventArgs) Handles gundurodemeyapmayancarilerBTN.MouseClick
      Using gundurodemeYapmayanCariler : gundurodemeYapmayanCariler.ShowDialog() : End Using
   End Sub
   Private Sub gundurSatilayanlar_Click(sender As System.Object, e As System.EventArgs) Handles gundurSatilayanlar.MouseClick
      Using satilmayanurunler : satilmayanurunler.ShowDialog() : End Using
   End Sub
   Private Sub encoksatilanlar_Click(sender As System.Object, e As System.EventArgs) Handles encoksatilanlarBTN.MouseClick
      Using encoksatilanlarvb : encoksatilanlarvb.ShowDialog() : End Using
   End Sub

   Private Sub grubagoresatis_Click(sender As System.Object, e As System.EventArgs) Handles grubagoresatis.MouseClick
      Using grubagoresatislar : grubagoresatislar.ShowDialog() : End Using
   End Sub
   Private Sub sabitleriOku_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles sabitleriOku.DoWork
      ' These globals are assigned before Sabitleri_oku runs on the worker thread.
      xxss = 20 : yyss = 50 : xxww = 200
      Sabitleri_oku()
   End Sub

   ''' <summary>
   ''' Runs on the UI thread once the constants, including RESTORANTMI, are loaded.
   ''' </summary>
   Private Sub sabitleriOku_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles sabitleriOku.RunWorkerCompleted
      'form ekranının her yönü
      WindowState = FormWindowState.Maximized
      ' Lets the maximize take effect on screen before the layout changes and the modal password
      ' dialog.
      Application.DoEvents()
      ' Outside restaurant mode, the second column of both panels is collapsed to zero width and
      ' the guest chart is hidden. The reservation button becomes a calculator button, and the
      ' kitchen timer stays off.
      If RESTORANTMI = False Then
         satidCart.ColumnStyles(1).Width = 0
         rezvelistepanel.ColumnStyles(1).Width = 0
         rezervasyon.Text = dil_Sec.MsgBox_Mesaj(Me, "hesapmakinasi")
         Chart1.Visible = False
         ' Image.FromFile throws if these images are missing from resim_yolu.
         servis.Image = Image.FromFile(resim_yolu & "servis.png")
         rezervasyon.Image = Image.FromFile(resim_yolu & "hesapmakinasi.png")
         timer1.Enabled = False
      Else
         timer1.Enabled = True
         timer1.Start()
      End If
      gosterge_Programacilis_kapanis()
      ' The password dialog is modal, so this handler waits until it closes.
      Using sifre : sifre.ShowDialog() : End Using

   End Sub
   Private Sub grubagoresatisBtn_Click(sender As System.Object, e As System.EventArgs) Handles kasadefteriBtn.MouseClick
      Using kasaDefteri : kasaDefteri.ShowDialog() : End Using
   End Sub

   Private Sub satiselemaniBtn_Click(sender As System.Object, e As System.EventArgs) Handles satiselemaniBtn.MouseClick
      Using satiselemanidagilimi : satiselemanidagilimi.ShowDialog() : End Using
   End Sub

   Private Sub analiz_Click(sender As System.Object, e As System.EventArgs) Handles analiz.MouseClick
      Using analizFRM : analizFRM.ShowDialog() : End Using
   End Sub

   Private Sub hiziliodeme_Click(sender As System.Object, e As System.EventArgs) Handles hiziliodeme.MouseClick
      Using karthareket : karthareket.ShowDialog() : End Using
   End Sub
   Private Sub etiket_Click(sender As System.Object, e As System.EventArgs) Handles etiket.MouseClick
      Using etiketYaz : etiketYaz.ShowDialog() : End Using
   End Sub
   Private Sub terazi_Click(sender As System.Object, e As System.EventArgs) Handles terazi.MouseClick
      Using teraziDosyasi : teraziDosyasi.ShowDialog() : End Using
   End Sub

   ''' <summary>
   ''' The same button opens reservations in restaurant mode; otherwise it closes any running
   ''' calculator and starts a new one.
   ''' </summary>
   Private Sub rezervasyon_Click(sender As System.Object, e As System.EventArgs) Handles rezervasyon.MouseClick
      If RESTORANTMI = True Then
         Using rezervasyonFrm : rezervasyonFrm.ShowDialog() : End Using
      Else
         program_kapat("calc")
         Process.Start("calc.exe")
      End If
   End Sub

   Private Sub rezervasyonliste_Click(sender As System.Object, e As System.EventArgs) Handles rezervasyonliste.MouseClick
      Using rezervasyon_liste : rezervasyon_liste.ShowDialog() : End Using
   End Sub

   Private Sub rsm_Click(sender As System.Object, e As System.EventArgs) Handles rsm.MouseClick
      Using sifre : sifre.ShowDialog() : End Using
   End Sub

   Private Sub kurlarigetir_Click(sender As System.Object, e As System.EventArgs) Handles kurlarbtn.MouseClick
      Using doviz : doviz.ShowDialog() : End Using
   End Sub

   Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.DoubleClick
      On Error Resume Next
      If GARSONEKRANI = False Then
         ' Under Mono a maximized window reads as Normal, so the bar is told by its height; and the
         ' window manager keeps a maximized window's size while it is shown, so it is hidden meanwhile.
         If Me.Height > 60 Then
            ' Width is read while still maximized, so the 600-wide bar is placed at the top-right
            ' corner. For example, a width of 1920 puts Left at 1320.
            Dim ey As Integer = Me.Width
            Me.Hide()
            Me.WindowState = FormWindowState.Normal
            Me.Height = 60 : Me.Width = 600 : Me.Top = 0 : Me.Left = ey - 600
            Me.Show()
         Else
            Me.WindowState = FormWindowState.Maximized
         End If
      Else
         ' In waiter-screen mode, double-clicking this label asks whether to quit instead of
         ' resizing.
         mesajBoxfrm.Mesaj_text = "kaptmakistiyormusunuz"
         mesajBoxfrm.sekli = mesajBoxfrm.tip.soru
         mesajBoxfrm.ShowDialog()
         If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then Application.Exit()
      End If
   End Sub
 
   ''' <summary>
   ''' The timer is stopped before the worker starts, and only the worker's completion restarts it.
   ''' Runs never overlap, and the next interval counts from the end of the previous run.
   ''' </summary>
   Private Sub timer1_Tick(sender As System.Object, e As System.EventArgs) Handles timer1.Tick
      If yazici.IsBusy = False Then
         timer1.Stop()
         yazici.RunWorkerAsync()
      End If
   End Sub

   Private Sub yazici_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles yazici.DoWork
      ' Errors are swallowed, so RunWorkerCompleted always follows and the timer always restarts.
      On Error Resume Next
      Dim otom_dosya As New dosya
      Dim el As New elTerminali
      timer1.Stop()
      ' Gecici_Kaydet runs before yaz_mutfak, and both run on the worker thread.
      el.Gecici_Kaydet()
      otom_dosya.yaz_mutfak()
      otom_dosya = Nothing
      Err.Clear()
   End Sub

   Private Sub yazici_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles yazici.RunWorkerCompleted
      On Error Resume Next
      timer1.Start()
      Err.Clear()
   End Sub

   Private Sub iptaller_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles iptaller.MouseDown
      Using iptallerFrm : iptallerFrm.ShowDialog() : End Using
   End Sub
   ''' <summary>
   ''' Does the same as the exit button, but also takes a backup via sikistirma.yedek_al before the
   ''' customer screen closes and the application exits.
   ''' </summary>
   Private Sub yedeklecik_Click(sender As System.Object, e As System.EventArgs) Handles yedeklecik.MouseClick
      Dim kod As New Errorr
      mesajBoxfrm.Mesaj_text = "kaptmakistiyormusunuz"
      mesajBoxfrm.sekli = mesajBoxfrm.tip.soru
      mesajBoxfrm.ShowDialog()
      If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
         yedeklecik.Enabled = False
         gosterge_Programacilis_kapanis()
         kod.mail_send()
         sikistirma.yedek_al()
         musteriekrani.Close()
         Application.Exit()
      End If

   End Sub
   ''' <summary>
   ''' With more than one monitor, the customer screen opens on AllScreens(1), offset 100,100 from
   ''' its corner. Waiter-screen mode and single-monitor setups skip it.
   ''' </summary>
   Private Sub ikinciEkraniAc()
      On Error Resume Next
      If GARSONEKRANI = True Then Exit Sub
      If System.Windows.Forms.Screen.AllScreens.Count > 1 Then
         screen = System.Windows.Forms.Screen.AllScreens(1)
         musteriekrani.StartPosition = FormStartPosition.Manual
         musteriekrani.Location = screen.Bounds.Location + New Size(100, 100)
         musteriekrani.Show()
      End If
      Err.Clear()
   End Sub

   ''' <summary>
   ''' Both charts trigger the same switch to amounts.
   ''' </summary>
   Private Sub Chart1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Chart1.MouseDown
      Chart_Cilick()
   End Sub

   Private Sub Chart2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Chart2.MouseDown
      Chart_Cilick()
   End Sub

   ''' <summary>
   ''' Double-clicking this control runs DAL.tum_masalari_kullanima_Ac, the same action as Ctrl+A.
   ''' </summary>
   Private Sub kllnc_DoubleClick(sender As System.Object, e As System.EventArgs) Handles kllnc.DoubleClick
      Dim a As New DAL
      a.tum_masalari_kullanima_Ac()
   End Sub

   Private Sub kurlarbtn_Click(sender As Object, e As EventArgs) Handles kurlarbtn.Click

   End Sub
End Class
