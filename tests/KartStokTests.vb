Imports System.Reflection

''' <summary>
''' The accounts and stock jobs driven through their forms' own controls against the
''' CYDAZO database. Rows are marked with a unique text and removed again. Saves show the
''' auto-closing notice, so each save takes about a second and a half.
''' </summary>
<Collection("kartstok")>
Public Class KartStokTests

    ''' <summary>
    ''' Builds the marker each test writes into the name or note of the rows it creates, so its
    ''' Finally block can find and delete exactly those rows by equality or by a LIKE prefix. Format
    ''' "N" renders the GUID as 32 hex digits without hyphens. Keeping the first 10 gives a
    ''' 17-character text: "KSTEST-" followed by ten hex digits, different on each call.
    ''' </summary>
    Private Shared Function isaret() As String
        Return "KSTEST-" & Guid.NewGuid.ToString("N").Substring(0, 10)
    End Function

    ''' <summary>
    ''' Looks a control up by name anywhere under frm, because the True argument makes Find search
    ''' all nested containers, and returns the first match cast to T. Find returns an empty array
    ''' when nothing matches, so the indexing throws; a match of another type makes CType throw.
    ''' </summary>
    Private Shared Function bul(Of T As Control)(ByVal frm As Control, ByVal adi As String) As T
        Return CType(frm.Controls.Find(adi, True)(0), T)
    End Function

    ''' <summary>Raises a control's Click as a mouse click on it would.</summary>
    Private Shared Sub tikla(ByVal c As Control)
        ' OnClick is protected on Control, so it is reached through reflection with the NonPublic
        ' and Instance binding flags. Invoking it runs the control's Click handlers directly,
        ' without a mouse message or a focus change. The grid tests set CurrentCell first, so the
        ' handler sees the intended cell as current.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Answers the yes/no question the click opens with OK.</summary>
    Private Shared Sub onaylayarak_tikla(ByVal dugme As Button)
        ' PerformClick below does not return while the confirmation box is shown modally, so the
        ' answer has to come from inside that box's message loop. A Windows Forms Timer ticks on
        ' the UI thread through whichever loop is pumping messages, so this handler runs while the
        ' box waits. Every 300 ms it scans the open forms for a mesajBoxfrm for which acildi is
        ' true.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If TypeOf f Is mesajBoxfrm AndAlso acildi(f) Then
                                       ' Stopping before pressing OK keeps the handler from firing
                                       ' again, so one box is answered per call; Exit For ends the
                                       ' scan after it.
                                       t.Stop()
                                       CType(f.Controls.Find("okbtn", True)(0), Button).PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        ' Returns only after the click handler has finished, including the answered box and
        ' whatever the handler does afterwards; the timer is then disposed. If no box ever opens,
        ' the tick handler simply never finds one.
        dugme.PerformClick()
        t.Dispose()
    End Sub

    ''' <summary>Runs the work while a timer drives the modal form of type T it opens, then closes that form.</summary>
    Private Shared Function modalda(Of T As Form)(ByVal is_ As Action, ByVal icinde As Action(Of T)) As Boolean
        ' Records whether a matching modal form was found. Callers wrap the result in Assert.True,
        ' so a click that opens nothing fails the test instead of passing silently.
        Dim goruldu As Boolean = False
        ' Uses the same technique as the confirmation helper. The 200 ms timer ticks inside the
        ' ShowDialog loop started by is_, so icinde runs on the UI thread while the modal form is
        ' up.
        Dim saat As New Timer With {.Interval = 200}
        AddHandler saat.Tick, Sub()
                                  ' Modal is true only for a form shown with ShowDialog, so a
                                  ' non-modal form of type T that is already open is passed over.
                                  ' FirstOrDefault yields Nothing until a match appears, and the
                                  ' tick then just waits for the next interval.
                                  Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) acildi(x) AndAlso x.Modal)
                                  If f Is Nothing Then Exit Sub
                                  ' The timer is stopped before icinde runs because icinde may
                                  ' itself pump messages, for example through a nested modalda
                                  ' call or a save. A still-running timer could then enter this
                                  ' handler again and pick the same form.
                                  saat.Stop()
                                  goruldu = True
                                  Try
                                      icinde(f)
                                  Finally
                                      ' Closing in Finally ends the ShowDialog even when icinde
                                      ' throws, so is_ returns instead of leaving the dialog open.
                                      f.Close()
                                  End Try
                              End Sub
        saat.Start()
        ' Blocks until the modal form has been closed by the tick handler and the click that
        ' opened it has finished.
        is_()
        saat.Dispose()
        Return goruldu
    End Function

    ''' <summary>
    ''' Drives the account card through create, rename, blocked delete and delete. Cleanup matches
    ''' names by a LIKE prefix, which covers both the marker and the renamed marker with "X". It
    ''' works even when the test fails before id is known.
    ''' </summary>
    <Fact>
    Public Sub kart_musteri_acar_duzeltir_hareketliyken_silmez_sonra_siler()
        Dim dal As New DAL, adi As String = isaret()
        Dim id As String = ""
        Try
            Using frm As New kart
                frm.Show()
                frm.yeni.PerformClick()
                frm.cra.Text = adi
                ' Account type 1 is chosen through the combo's value; the stored TURU is checked
                ' as "1" right after saving.
                frm.carituru.SelectedValue = 1
                frm.kayit.PerformClick()
                ' After a save the form shows the saved row's ID in idisi, and the queries below
                ' use it directly.
                id = frm.idisi.Text
                Assert.Equal(adi, dal.Degerver("SELECT ADI FROM CARI WHERE ID = " & id))
                Assert.Equal("1", dal.Degerver("SELECT TURU FROM CARI WHERE ID = " & id))
                ' Edit: the same row is updated.
                frm.cra.Text = adi & "X"
                frm.kayit.PerformClick()
                ' An unchanged ID after the second save shows that the save updated the loaded row
                ' instead of inserting another.
                Assert.Equal(id, frm.idisi.Text)
                Assert.Equal(adi & "X", dal.Degerver("SELECT ADI FROM CARI WHERE ID = " & id))
                ' An account with movements cannot be deleted.
                dal.kaydet_Satir("INSERT INTO CARIHESAP (CARIID, ODEMETIPI, ALACAK, BORC, NOTU) VALUES (" & id & ", 2, 5, 0, '" & adi & "')")
                ' Bul reloads the account so the form re-evaluates whether Sil may be used. The
                ' movement row carries the marker in NOTU so the Finally block can remove it by
                ' note.
                frm.Bul(CInt(id))
                Assert.False(frm.sil.Enabled)
                ' With the movement gone and the account reloaded, Sil becomes usable again.
                dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID = " & id)
                frm.Bul(CInt(id))
                Assert.True(frm.sil.Enabled)
                frm.sil.PerformClick()
            End Using
            ' Checked after the Using block has disposed the form: the account row must no longer
            ' be found by its ID.
            Assert.Equal("", dal.Degerver("SELECT ID FROM CARI WHERE ID = " & id))
        Finally
            ' Movements are removed by their note before the accounts, since they refer to the
            ' account through CARIID.
            dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE NOTU = '" & adi & "'")
            dal.kaydet_Satir("DELETE FROM CARI WHERE ADI LIKE '" & adi & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' For account types 3 and 4, every visible control must end inside the form's client width,
    ''' and the save button must be among them. Control.Visible is false when any parent is hidden,
    ''' so controls on panels that the type hides are not measured.
    ''' </summary>
    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    Public Sub kart_masraf_ve_banka_turu_her_kutuyu_ve_kaydeti_formun_icinde_gosterir(ByVal tur As Integer)
        Using frm As New kart
            frm.Show()
            frm.yeni.PerformClick()
            frm.carituru.SelectedValue = tur
            ' Processes pending window messages so that any layout queued by the type change is
            ' done before edges are measured.
            Application.DoEvents()
            Dim gorunenler = tum_kontroller(frm).Where(Function(c) c.Visible)
            Assert.Contains(frm.kayit, gorunenler)
            For Each c As Control In gorunenler
                ' The control's client rectangle is taken to screen coordinates and back into the
                ' form's client coordinates, so the offsets of nested panels are included. A
                ' control at x 500 that is 100 wide, in a 560-wide client, ends at 600 and fails
                ' the range 0 to 560.
                Assert.InRange(frm.RectangleToClient(c.RectangleToScreen(c.ClientRectangle)).Right, 0, frm.ClientSize.Width)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Checks that a full IBAN typed into the bank account box survives the box's length limit and
    ''' is stored unchanged.
    ''' </summary>
    <Fact>
    Public Sub kart_banka_tam_ibani_yazilir_ve_saklanir()
        Dim dal As New DAL, adi As String = isaret()
        Const iban As String = "TR330006100519786457841326"
        Try
            Using frm As New kart
                frm.Show()
                frm.yeni.PerformClick()
                frm.cra.Text = adi
                frm.carituru.SelectedValue = 4
                ' typed key by key, as the box's length limit applies only to typing
                For Each c As Char In iban
                    ' Each character is delivered as a Win32 WM_CHAR message (&H102), with the
                    ' character code in wParam, through the box's own window procedure via Cagir.
                    ' The native edit control therefore applies its limit exactly as it does to
                    ' keyboard input. The equality check after saving holds only if the limit
                    ' admits all 26 characters.
                    Cagir(frm.TextBox6, "WndProc", Message.Create(frm.TextBox6.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero))
                Next
                frm.kayit.PerformClick()
            End Using
            ' The form's ID is not read here, so the row is found by its unique marker name.
            Assert.Equal(iban, dal.Degerver("SELECT IBAN FROM CARI WHERE ADI = '" & adi & "'"))
        Finally
            dal.kaydet_Satir("DELETE FROM CARI WHERE ADI = '" & adi & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Staff accounts need a four-digit password that no other account holds. Short or taken
    ''' passwords must leave nothing saved and must flag the box through the ErrorProvider.
    ''' </summary>
    <Fact>
    Public Sub kart_personel_dort_haneli_benzersiz_sifre_ister()
        Dim dal As New DAL, adi As String = isaret()
        ' The password box takes four digits: one no account holds yet.
        Dim sifre As String
        Do
            ' Random.Next excludes its upper bound, so each draw lies between 1000 and 9998. The
            ' loop redraws until no CARI row holds the value, so the final save cannot collide
            ' with an existing password.
            sifre = New Random().Next(1000, 9999).ToString
        Loop While dal.Degerver("SELECT COUNT(ID) FROM CARI WHERE SIFRESI = '" & sifre & "'") <> "0"
        Try
            Using frm As New kart
                frm.Show()
                frm.yeni.PerformClick()
                frm.cra.Text = adi
                frm.carituru.SelectedValue = 2
                ' Choosing type 2 shows the staff panel p4, which holds the password box.
                Assert.True(frm.p4.Visible)
                frm.kullanicimi.Checked = True
                frm.kartlar.Checked = True
                ' Too short, then the seed staff password: both refused.
                For Each yanlis As String In {"12", "1234"}
                    ' For each refused value, the save must insert no row under the marker name.
                    ' GetError must also return a non-empty message, since ErrorProvider returns
                    ' an empty string for a control with no error set.
                    frm.TextBox2.Text = yanlis
                    frm.kayit.PerformClick()
                    Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM CARI WHERE ADI = '" & adi & "'"))
                    Assert.NotEqual("", frm.EP.GetError(frm.TextBox2))
                Next
                frm.TextBox2.Text = sifre
                frm.kayit.PerformClick()
            End Using
            ' Read back by name as exactly one row: type 2, the password as typed, and KART true
            ' from the checked kartlar box.
            Dim dt As DataTable = dal.data_table("SELECT TURU, SIFRESI, KART FROM CARI WHERE ADI = '" & adi & "'", "Tablo")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(2, CInt(dt.Rows(0)("TURU")))
            Assert.Equal(sifre, dt.Rows(0)("SIFRESI").ToString)
            Assert.True(CBool(dt.Rows(0)("KART")))
        Finally
            dal.kaydet_Satir("DELETE FROM CARI WHERE ADI = '" & adi & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Drives the account movement form: save a collection of 40, reopen it and change it to 25,
    ''' delete it, then show that typing after the delete saves a new entry.
    ''' </summary>
    <Fact>
    Public Sub karthareket_tahsilati_kaydeder_duzeltir_siler()
        Dim dal As New DAL, adi As String = isaret()
        ' kaydet_Satir_ver runs the INSERT and the SELECT in one batch. SCOPE_IDENTITY gives the
        ' identity value generated by that INSERT in the same scope, so the returned ID is this
        ' test's account.
        Dim cari As Integer = dal.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI) VALUES (1, '" & adi & "'); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        Try
            Dim hareket As Integer
            Using frm As New karthareket
                frm.Show()
                ' The button row lies inside the form.
                Assert.True(frm.altpanel.Bottom <= frm.anapanel.ClientSize.Height)
                ' Typing the account name into cariadi is enough for the form to resolve carikodu
                ' to the account's ID, as the next assertion checks.
                frm.cariadi.Text = adi
                Assert.Equal(cari, frm.carikodu)
                ' TextBox2 holds the amount, which the save stores in ALACAK.
                frm.TextBox2.Text = "40"
                frm.notu.Text = adi
                frm.kayit.PerformClick()
                ' islemID holds the saved movement's ID; zero would mean nothing was saved.
                hareket = frm.islemID
                Assert.NotEqual(0, hareket)
            End Using
            Assert.Equal(40D, CDec(dal.Degerver("SELECT ALACAK FROM CARIHESAP WHERE CARIID = " & cari)))
            Using frm As New karthareket
                frm.Show()
                ' A second form loads the same movement by ID and must show the account's name and
                ' ID again.
                frm.Bul(hareket)
                Assert.Equal(adi, frm.cariadi.Text)
                Assert.Equal(cari, frm.carikodu)
                frm.TextBox2.Text = "25"
                frm.kayit.PerformClick()
                ' There is still one row after saving 25, so the save updated the loaded movement
                ' rather than adding one.
                Assert.Equal("1", dal.Degerver("SELECT COUNT(ID) FROM CARIHESAP WHERE CARIID = " & cari))
                Assert.Equal(25D, CDec(dal.Degerver("SELECT ALACAK FROM CARIHESAP WHERE CARIID = " & cari)))
                frm.sil.PerformClick()
                Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM CARIHESAP WHERE CARIID = " & cari))
                ' An amount entered after the delete is a new entry.
                frm.cariadi.Text = adi
                frm.TextBox2.Text = "15"
                frm.kayit.PerformClick()
            End Using
            ' Only the entry saved after the delete exists, so the single value read is 15.
            Assert.Equal(15D, CDec(dal.Degerver("SELECT ALACAK FROM CARIHESAP WHERE CARIID = " & cari)))
        Finally
            dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID = " & cari)
            dal.kaydet_Satir("DELETE FROM CARI WHERE ID = " & cari)
        End Try
    End Sub

    ''' <summary>
    ''' Finds an account in the list by its marker and checks its balance and the running balance in
    ''' its statement. It then edits a movement through the modal edit form and deletes it with
    ''' confirmation.
    ''' </summary>
    <Fact>
    Public Sub kartListe_harfle_suzer_ekstrede_yuruyen_bakiye_verir_hareketi_duzeltir_siler()
        Dim dal As New DAL, adi As String = isaret()
        Dim cari As Integer = dal.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI) VALUES (1, '" & adi & "'); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        ' These are a debit of 100 with payment type 4 and a credit of 30 with type 3, so the
        ' balance in the list is 100 - 30 = 70.
        dal.kaydet_Satir("INSERT INTO CARIHESAP (CARIID, ODEMETIPI, ALACAK, BORC, NOTU) VALUES (" & cari & ", 4, 0, 100, '" & adi & "')")
        dal.kaydet_Satir("INSERT INTO CARIHESAP (CARIID, ODEMETIPI, ALACAK, BORC, NOTU) VALUES (" & cari & ", 3, 30, 0, '" & adi & "')")
        ' Fixes the query the list form reads, ordering accounts by name; it is set before the
        ' form is created.
        genleDegiskenler.CARI_liste_SQL = "SELECT * FROM CARI_LISTE ORDER BY ADI"
        Try
            Using frm As New kartListe
                frm.Show()
                frm.ara.Text = adi
                ' ara_KeyDown is private, so the search box's Enter handler is invoked through
                ' reflection with a synthetic Enter key event.
                GetType(kartListe).GetMethod("ara_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {frm.ara, New KeyEventArgs(Keys.Enter)})
                ' Exactly one data row is expected, not counting the grid's new-entry row, because
                ' the marker is unique.
                Assert.Equal(1, frm.grd.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal(70D, CDec(frm.grd.Item(3, 0).Value))
                ' Setting the current cell and raising Click loads that account's statement into
                ' detay_grd.
                frm.grd.CurrentCell = frm.grd.Item(1, 0)
                tikla(frm.grd)
                Dim ekstre As DataGridView = frm.detay_grd
                Assert.Equal(2, ekstre.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' DEVİR is a running balance in row order: 100 after the debit, then 100 - 30 = 70
                ' after the credit.
                Assert.Equal(100D, CDec(ekstre.Rows(0).Cells("DEVİR").Value))
                Assert.Equal(70D, CDec(ekstre.Rows(1).Cells("DEVİR").Value))
                ' Düzelt opens the credit card collection with its type; saving keeps the type.
                ekstre.CurrentCell = ekstre.Item(2, 1)
                ' Row 1 is the collection of 30; raising Click on the statement makes it the
                ' movement that Düzelt acts on.
                tikla(ekstre)
                Dim tipi As Object = Nothing
                ' Düzelt opens karthareket modally. Inside it, the payment type is read, the
                ' amount is changed to 35 and saved, and modalda then closes the form.
                Assert.True(modalda(Of karthareket)(Sub() frm.duzelt.PerformClick(), Sub(k)
                                                                                         tipi = k.islemTuru.SelectedValue
                                                                                         k.TextBox2.Text = "35"
                                                                                         k.kayit.PerformClick()
                                                                                     End Sub))
                Assert.Equal(3, CInt(tipi))
                ' The edited row keeps payment type 3 in the database, not only in the form.
                Assert.Equal("3", dal.Degerver("SELECT ODEMETIPI FROM CARIHESAP WHERE CARIID = " & cari & " AND ALACAK = 35"))
                ' Delete the collection from the statement of the account found again (saving reloaded the
                ' list); the statement then shows the rest.
                GetType(kartListe).GetMethod("ara_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {frm.ara, New KeyEventArgs(Keys.Enter)})
                ' After the list reload, the account's row and its statement are selected again,
                ' with the collection as the current row.
                frm.grd.CurrentCell = frm.grd.Item(1, 0)
                tikla(frm.grd)
                ekstre.CurrentCell = ekstre.Item(2, 1)
                ' Sil asks for confirmation; the helper presses OK on the message box while the
                ' click is still running.
                onaylayarak_tikla(frm.Sil)
                ' Only the debit row remains in the statement.
                Assert.Equal(1, frm.detay_grd.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            End Using
            ' No credits are left, and the debit of 100 is the only remaining movement.
            Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM CARIHESAP WHERE CARIID = " & cari & " AND ALACAK > 0"))
            Assert.Equal("1", dal.Degerver("SELECT COUNT(ID) FROM CARIHESAP WHERE CARIID = " & cari))
        Finally
            dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID = " & cari)
            dal.kaydet_Satir("DELETE FROM CARI WHERE ID = " & cari)
        End Try
    End Sub

    ''' <summary>
    ''' Drives the stock card grid the way a user types. It enters two barcode rows, then clicks and
    ''' presses keys on the blank last row, which must add or remove nothing. A refused price must
    ''' block saving. Then comes a lookup by barcode while an edit is open, an update, and the
    ''' delete guard for a card with movements.
    ''' </summary>
    <Fact>
    Public Sub stokFRM_barkodlu_fiyatli_karti_acar_reddedilen_fiyatla_kaydetmez_duzeltir_hareketliyken_silmez()
        Dim dal As New DAL, adi As String = isaret()
        ' A prefix plus the tail of the tick count, after dropping its first seven digits, gives a
        ' barcode that differs from run to run. The row suffixes 0, 1 and 2 are appended to it.
        Dim barkod As String = "29" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim id As String = ""
        ' The price column headers come from the constants read at start-up.
        genleDegiskenler.Sabitleri_oku()
        ' An exception that the grid's paint or focus handlers let out reaches Application.ThreadException.
        Dim hatalar As New List(Of String)
        ' Collects every exception that reaches Application.ThreadException while the form runs.
        ' The list must be empty at the end, and the handler is removed in Finally so it does not
        ' outlive the test.
        Dim hata_yakala As Threading.ThreadExceptionEventHandler = Sub(s, e) hatalar.Add(e.Exception.ToString)
        AddHandler Application.ThreadException, hata_yakala
        Try
            Using frm As New stokFRM
                ' The stock list's new-card button opens the form with ID 0.
                frm.idisi.Text = 0
                frm.Show()
                frm.stokadi.Text = adi
                ' Two barcode rows typed into the grid's last row: unit (combo), barcode, prices;
                ' Enter on the last goes on to the next row.
                For satir As Integer = 0 To 1
                    ' Values for columns 2 to 9: the unit, the barcode, then six prices. Row 0
                    ' gets unit 1, barcode suffix 0 and first price 12; row 1 gets unit 2, suffix
                    ' 1 and first price 13. Tab moves between cells, and Enter on the last column
                    ' goes on to the next row.
                    Dim degerler As Object() = {satir + 1, barkod & satir, 12 + satir, 11, 10, 9, 8, 6}
                    For i As Integer = 0 To 7
                        hucreye_gir(frm.bgrd, i + 2, satir, degerler(i), If(i = 7, Keys.Enter, Keys.Tab))
                    Next
                Next
                ' A click into the blank last row, F2 and Esc there, its unit list opened and closed
                ' (the next click then goes to its cell), and Delete on the row add no line and delete none.
                Dim bos As Integer = frm.bgrd.Rows.Count - 1
                hucreye_gir(frm.bgrd, 3, bos, "", Keys.Escape)
                hucreye_tikla(frm.bgrd, 2, bos)
                frm.bgrd.BeginEdit(True)
                CType(frm.bgrd.EditingControl, ComboBox).DroppedDown = True
                CType(frm.bgrd.EditingControl, ComboBox).DroppedDown = False
                hucreye_tikla(frm.bgrd, 3, 0)
                ' CurrentCellAddress is a Point of column and row, so (3, 0) is the barcode cell
                ' of the first row.
                Assert.Equal(New Point(3, 0), frm.bgrd.CurrentCellAddress)
                ' The grid still holds the two typed rows plus the blank one.
                Assert.Equal(bos + 1, frm.bgrd.Rows.Count)
                frm.bgrd.Rows(bos).Selected = True
                Cagir(frm.bgrd, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                ' Delete with only the blank row selected removes nothing.
                Assert.Equal(bos + 1, frm.bgrd.Rows.Count)
                ' A click on the barcode column's header leaves the blank row at the end.
                Cagir(frm.bgrd, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(3, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                ' The blank row typed into after its unit list was left without a choice takes unit 1,
                ' not the unit chosen on the row above (Enter goes down to the next blank row); a price
                ' the grid refuses saves nothing until mended.
                hucreye_gir(frm.bgrd, 3, bos, barkod & "2", Keys.Enter)
                ' Enter after typing into the blank row moves the current cell to row bos + 1,
                ' below the row just typed into.
                Assert.Equal(New Point(3, bos + 1), frm.bgrd.CurrentCellAddress)
                ' "1.2.3" is not a valid number for the first price column.
                hucreye_gir(frm.bgrd, 4, bos, "1.2.3", Keys.Tab)
                frm.kayit.PerformClick()
                ' The refused price keeps the whole card from being saved.
                Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM STOK WHERE ADI = '" & adi & "'"))
                ' hucreye_yaz then types 7 with Enter, which mends the price: the third row is
                ' stored with FIYAT1 7, as checked below.
                hucreye_yaz(frm.bgrd, 7, Keys.Enter)
                ' a price cell entered and left untyped at Kaydet stays empty
                hucreye_tikla(frm.bgrd, 5, bos)
                frm.bgrd.BeginEdit(True)
                ' Saving while a price cell is open in edit with nothing typed must still save the
                ' card, which the numeric ID below shows.
                frm.kayit.PerformClick()
                id = frm.idisi.Text
                Assert.True(IsNumeric(id))
                Assert.Equal(adi, dal.Degerver("SELECT ADI FROM STOK WHERE ID = " & id))
                ' Ordered by barcode, so the rows come back with suffixes 0, 1 and 2.
                Dim dt As DataTable = dal.data_table("SELECT BIRIMID, BARKOD, FIYAT1, FIYAT5, ALISFIYATI FROM STOKBARKOD WHERE STOKID = " & id & " ORDER BY BARKOD", "Tablo")
                ' Each row is formatted as unit, barcode, FIYAT1, FIYAT5 and ALISFIYATI, so row 0
                ' gives "1 <barcode>0 12 8 6". The third row has no fifth price and no purchase
                ' price. String.Format renders a null as empty, which leaves the two trailing
                ' spaces in "1 <barcode>2 7  ".
                Assert.Equal({"1 " & barkod & "0 12 8 6", "2 " & barkod & "1 13 8 6", "1 " & barkod & "2 7  "}, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Format("{0} {1} {2:0} {3:0} {4:0}", r.ItemArray)).ToArray)
                ' Looked up again by a barcode typed into the name box while a price is still in its
                ' editor (the grid is reloaded under it), then the price edited.
                hucreye_tikla(frm.bgrd, 4, 0)
                frm.bgrd.BeginEdit(True)
                ' The editor holds 15, but the edit is never committed before the lookup reloads
                ' the grid.
                frm.bgrd.EditingControl.Text = "15"
                frm.stokadi.Text = barkod & "1"
                ' stokadi_KeyDown is called with Enter, as happens after typing a barcode into the
                ' name box; it loads the card that owns barcode suffix 1.
                Cagir(frm, "stokadi_KeyDown", frm.stokadi, New KeyEventArgs(Keys.Enter))
                hucreye_gir(frm.bgrd, 4, 0, 14, Keys.Enter)
                frm.kayit.PerformClick()
                ' The lookup reloaded the same card, so the save keeps the same ID.
                Assert.Equal(id, frm.idisi.Text)
                ' The first row's price is 14, the value typed after the reload, not the 15 left
                ' in the editor.
                Assert.Equal(14D, CDec(dal.Degerver("SELECT FIYAT1 FROM STOKBARKOD WHERE BARKOD = '" & frm.bgrd.Rows(0).Cells(3).Value.ToString & "'")))
                ' The save after reloading added no duplicate barcode rows.
                Assert.Equal("3", dal.Degerver("SELECT COUNT(ID) FROM STOKBARKOD WHERE STOKID = " & id))
                ' A card with movements is refused.
                dal.kaydet_Satir("INSERT INTO FISDETAY (FISID, STOKID, MIKTAR) VALUES (0, " & id & ", 1)")
                ' A detail row naming this stock makes bul disable Sil. After that row is deleted
                ' and the card reloaded, Sil is enabled.
                frm.bul(CInt(id))
                Assert.False(frm.sil.Enabled)
                dal.kaydet_Satir("DELETE FROM FISDETAY WHERE STOKID = " & id)
                frm.bul(CInt(id))
                Assert.True(frm.sil.Enabled)
                frm.sil.PerformClick()
            End Using
            ' After Sil and the form's disposal, the stock row is gone.
            Assert.Equal("", dal.Degerver("SELECT ID FROM STOK WHERE ID = " & id))
            Assert.Empty(hatalar)
        Finally
            RemoveHandler Application.ThreadException, hata_yakala
            ' Barcode rows are removed first, found through the stock name while the stock row
            ' still exists to match them.
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID IN (SELECT ID FROM STOK WHERE ADI = '" & adi & "')")
            dal.kaydet_Satir("DELETE FROM STOK WHERE ADI = '" & adi & "'")
        End Try
    End Sub

    ''' <summary>
    ''' From the stock list, the warehouse request button opens the request slip modally. One slip
    ''' is saved and reopened from its own list, then a second slip is saved from the same form.
    ''' </summary>
    <Fact>
    Public Sub stokListesi_depoistekfisi_istek_formunu_acar_istek_kaydedilir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "28" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim stok As Integer = dal.kaydet_Satir_ver("INSERT INTO STOK (ADI) VALUES ('" & adi & "'); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        dal.kaydet_Satir("INSERT INTO STOKBARKOD (STOKID, BARKOD) VALUES (" & stok & ", '" & barkod & "')")
        ' The form turns saving off while there is only one location, as in the seed data.
        Dim depo As Integer = dal.kaydet_Satir_ver("INSERT INTO LOKASYON (ADI, USTID) VALUES ('" & adi & "', 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        ' These are written inside the modal callbacks and checked after the forms close; they
        ' start at 0.
        Dim istek As Integer = 0, ikinci As Integer = 0, yuklenen As String = ""
        Try
            Using frm As New stokListesi
                frm.Show()
                ' depodanistek must be opened modally by the button, or the assertion fails.
                Assert.True(modalda(Of depodanistek)(Sub() frm.depoistekfisi.PerformClick(),
                    Sub(f)
                        f.grd.Rows.Add()
                        ' Fills row 0 from the barcode with quantity 3, the value later read back
                        ' from ISTEKDETAY.
                        f.stok_getir_barkod(barkod, 0, 3)
                        f.kim.SelectedIndex = 0
                        f.nerden.SelectedIndex = 0
                        f.kayit.PerformClick()
                        ' _ID is the saved slip's ID, used to pick the slip from the list below.
                        istek = f._ID
                        ' Picked from the list, the slip is loaded; New then starts another slip beside it.
                        Assert.True(modalda(Of depoisteklistesiFRM)(Sub() f.deposefklistekler.PerformClick(),
                            Sub(l)
                                ' The list row whose first cell equals the saved ID becomes
                                ' current, with column 1 as the current cell, before sec loads it
                                ' into the slip form.
                                l.liste.CurrentCell = l.liste.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = istek).Cells(1)
                                l.sec.PerformClick()
                            End Sub))
                        ' Records the loaded slip's ID and the barcode in its first row as
                        ' "id/barcode", compared after the forms close.
                        yuklenen = f._ID & "/" & f.grd.Rows(0).Cells(1).Value
                        ' Yeni starts a new slip in the same form; the second save must get its
                        ' own ID with quantity 2.
                        f.yeni.PerformClick()
                        f.grd.Rows.Add()
                        f.stok_getir_barkod(barkod, 0, 2)
                        f.kayit.PerformClick()
                        ikinci = f._ID
                    End Sub))
            End Using
            Assert.NotEqual(0, istek)
            Assert.Equal(istek & "/" & barkod, yuklenen)
            Assert.Equal(3D, CDec(dal.Degerver("SELECT MIKTAR FROM ISTEKDETAY WHERE FISID = " & istek & " AND STOKID = " & stok)))
            Assert.Equal(2D, CDec(dal.Degerver("SELECT MIKTAR FROM ISTEKDETAY WHERE FISID = " & ikinci & " AND STOKID = " & stok)))
        Finally
            ' Details are deleted before headers, then the stock and the location added for this
            ' test.
            dal.kaydet_Satir("DELETE FROM ISTEKDETAY WHERE STOKID = " & stok)
            dal.kaydet_Satir("DELETE FROM ISTEKBASLIK WHERE ID IN (" & istek & ", " & ikinci & ")")
            dal.kaydet_Satir("DELETE FROM STOK WHERE ID = " & stok)
            dal.kaydet_Satir("DELETE FROM LOKASYON WHERE ID = " & depo)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a stock card with the given name and one barcode row with unit 1 and first price 2,
    ''' and returns the card's ID. Several tests build their fixtures with it.
    ''' </summary>
    Private Shared Function stok_ac(ByVal dal As DAL, ByVal adi As String, ByVal barkod As String) As Integer
        Dim stok As Integer = dal.kaydet_Satir_ver("INSERT INTO STOK (ADI) VALUES ('" & adi & "'); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        dal.kaydet_Satir("INSERT INTO STOKBARKOD (STOKID, BARKOD, BIRIMID, FIYAT1) VALUES (" & stok & ", '" & barkod & "', 1, 2)")
        Return stok
    End Function

    ''' <summary>
    ''' Removes a stock card together with everything its movements left behind. The account entries
    ''' of payment type 10 and the slip headers are found through subqueries over FISDETAY and
    ''' STOKSAYIM. Those deletes must therefore run before the detail and count rows they read are
    ''' deleted; the stock row goes last.
    ''' </summary>
    Private Shared Sub hareketleri_sil(ByVal dal As DAL, ByVal stok As Integer)
        dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE ODEMETIPI = 10 AND FISID IN (SELECT FISID FROM FISDETAY WHERE STOKID = " & stok & ")")
        dal.kaydet_Satir("DELETE FROM BASLIK WHERE ID IN (SELECT FISID FROM FISDETAY WHERE STOKID = " & stok & ")")
        dal.kaydet_Satir("DELETE FROM BASLIK WHERE ID IN (SELECT FISID FROM STOKSAYIM WHERE STOKID = " & stok & ")")
        dal.kaydet_Satir("DELETE FROM FISDETAY WHERE STOKID = " & stok)
        dal.kaydet_Satir("DELETE FROM STOKSAYIM WHERE STOKID = " & stok)
        dal.kaydet_Satir("DELETE FROM STOK WHERE ID = " & stok)
    End Sub

    ''' <summary>
    ''' Two counts at location 1, first 5 and then 3, must each post the difference, leave a stock
    ''' of 3 and reload from the count slip. A box unit is then used to check the multiplier stored
    ''' per barcode.
    ''' </summary>
    <Fact>
    Public Sub stokSayim_farki_isler_ikinci_sayim_eksigi_duser_listeden_acilir()
        Dim dal As New DAL, adi As String = isaret(), koli As Integer
        Dim barkod As String = "27" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim stok As Integer = stok_ac(dal, adi, barkod)
        Try
            Dim sayim As Integer
            ' Each count uses a fresh form; sayim keeps the ID of the last one, the count of 3.
            For Each sayilan As Integer In {5, 3}
                Using frm As New stokSayimFrm
                    frm.Show()
                    frm.lokasyonlar.SelectedValue = 1
                    frm.grd.Rows.Add()
                    frm.stok_getir_barkod(barkod, 0, sayilan)
                    frm.kayit.PerformClick()
                    sayim = frm._ID
                End Using
            Next
            ' 5 counted on nothing, then 3 counted on 5: +5 and -2.
            Assert.Equal("5,-2", String.Join(",", dal.data_table("SELECT MIKTAR * YON AS M FROM FISDETAY WHERE STOKID = " & stok & " ORDER BY ID", "Tablo").Rows.Cast(Of DataRow).Select(Function(r) CDec(r("M")).ToString("0"))))
            ' The stock figure for location 1 equals the last counted quantity.
            Assert.Equal(3D, CDec(dal.Degerver("SELECT MIKTAR FROM STOKMIKTAR WHERE LOKASYON = 1 AND BARKOD = '" & barkod & "'")))
            Using frm As New stokSayimFrm
                frm.Show()
                ' bul reloads the count slip with its barcode and the counted quantity.
                frm.bul(sayim)
                Assert.Equal(barkod, frm.grd.Rows(0).Cells(1).Value.ToString)
                Assert.Equal(3D, CDec(frm.grd.Rows(0).Cells(3).Value))
            End Using
            ' a box of 12 with stock here, counted with barcodes that have none here: those keep
            ' the multiplier 1
            koli = dal.kaydet_Satir_ver("INSERT INTO BIRIM (ADI, CARPAN) VALUES ('" & adi & "', 12); SELECT ID FROM BIRIM WHERE ID = SCOPE_IDENTITY()")
            ' Only the barcode ending in K has the box unit; the other three use unit 1.
            Dim barkodlar As String() = {barkod & "K", barkod & "A", barkod & "B", barkod & "C"}
            For Each b As String In barkodlar
                dal.kaydet_Satir("INSERT INTO STOKBARKOD (STOKID, BARKOD, BIRIMID) VALUES (" & stok & ", '" & b & "', " & If(b.EndsWith("K"), koli, 1) & ")")
            Next
            ' A detail row with multiplier 12 for the box barcode, added to the earlier count,
            ' gives that barcode stock at this location, which the other barcodes lack.
            dal.kaydet_Satir("INSERT INTO FISDETAY (FISID, STOKID, BARKOD, YON, MIKTAR, CARPAN) VALUES (" & sayim & ", " & stok & ", '" & barkodlar(0) & "', 1, 1, 12)")
            Using frm As New stokSayimFrm
                frm.Show()
                frm.lokasyonlar.SelectedValue = 1
                For i As Integer = 0 To barkodlar.Length - 1
                    frm.grd.Rows.Add()
                    ' Each barcode goes into its own row with a count of 2.
                    frm.stok_getir_barkod(barkodlar(i), i, 2)
                Next
                frm.kayit.PerformClick()
                ' The stored multipliers, in the order of the barcodes, must be 12 for the box
                ' barcode and 1 for each of the other three.
                Assert.Equal("12,1,1,1", String.Join(",", barkodlar.Select(Function(b) CDec(dal.Degerver("SELECT CARPAN FROM FISDETAY WHERE FISID = " & frm._ID & " AND BARKOD = '" & b & "'")).ToString("0"))))
            End Using
        Finally
            ' koli is still 0 when the test fails before the box unit is created.
            hareketleri_sil(dal, stok)
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID = " & stok)
            dal.kaydet_Satir("DELETE FROM BIRIM WHERE ID = " & koli)
        End Try
    End Sub

    ''' <summary>
    ''' Types a barcode into the count grid's new row and presses Enter as a user would, then waits
    ''' for the lookup to fill in the product.
    ''' </summary>
    <Fact>
    Public Sub stokSayim_yeni_satira_yazilan_barkod_enterla_urunu_getirir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "25" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim stok As Integer = stok_ac(dal, adi, barkod)
        Try
            Using frm As New stokSayimFrm
                frm.Show()
                ' As a user types: the barcode into the new row's cell, then Enter on the editing control.
                frm.grd.CurrentCell = frm.grd.Rows(0).Cells(1)
                hucreye_yaz(frm.grd, barkod, Keys.Enter)
                ' Bekle is given a condition to wait on. String.Equals with an object is false for
                ' Nothing or for a non-string value, so the condition holds only once the name
                ' cell shows the marker.
                Bekle(Function() adi.Equals(frm.grd.Rows(0).Cells(2).Value))
                ' Column 0 receives the stock ID as text, and the quantity starts at 1.
                Assert.Equal(stok.ToString, frm.grd.Rows(0).Cells(0).Value)
                Assert.Equal(1D, CDec(frm.grd.Rows(0).Cells(3).Value))
            End Using
        Finally
            hareketleri_sil(dal, stok)
        End Try
    End Sub

    ''' <summary>
    ''' A transfer of 4 from location 1 to a new location must lower one stock by 4 and raise the
    ''' other by 4. Reloading from the outgoing slip must then show the target location.
    ''' </summary>
    <Fact>
    Public Sub stokdeposefk_bir_lokasyondan_digerine_aktarir_listeden_acilir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "26" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim stok As Integer = stok_ac(dal, adi, barkod)
        Dim depo As Integer = dal.kaydet_Satir_ver("INSERT INTO LOKASYON (ADI, USTID) VALUES ('" & adi & "', 0); SELECT ID FROM LOKASYON WHERE ID = SCOPE_IDENTITY()")
        Try
            Dim cikan, giren As Integer
            Using frm As New stokdeposefk
                frm.Show()
                frm.cikis.SelectedValue = 1
                frm.giris.SelectedValue = depo
                frm.grd.Rows.Add()
                frm.stok_getir_barkod(barkod, 0, 4)
                frm.kayit.PerformClick()
                ' The save yields two IDs: _ID for the outgoing slip and _ID2 for the incoming
                ' one.
                cikan = frm._ID
                giren = frm._ID2
            End Using
            Assert.NotEqual(0, cikan)
            ' The barcode is new, so the figures are exactly -4 at the source and 4 at the target.
            Assert.Equal(-4D, CDec(dal.Degerver("SELECT MIKTAR FROM STOKMIKTAR WHERE LOKASYON = 1 AND BARKOD = '" & barkod & "'")))
            Assert.Equal(4D, CDec(dal.Degerver("SELECT MIKTAR FROM STOKMIKTAR WHERE LOKASYON = " & depo & " AND BARKOD = '" & barkod & "'")))
            Using frm As New stokdeposefk
                frm.Show()
                ' The incoming slip's ID is set on the form before the outgoing slip is loaded
                ' with bul.
                frm._ID2 = giren
                frm.bul(cikan)
                Assert.Equal(barkod, frm.grd.Rows(0).Cells(1).Value.ToString)
                Assert.Equal(depo, CInt(frm.giris.SelectedValue))
            End Using
        Finally
            hareketleri_sil(dal, stok)
            dal.kaydet_Satir("DELETE FROM LOKASYON WHERE ID = " & depo)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the scale file in both formats for a weighed product and checks the field layout of
    ''' the line for the test barcode.
    ''' </summary>
    <Fact>
    Public Sub teraziDosyasi_tartili_urunu_dibal_ve_cas_dosyasina_yazar()
        Dim dal As New DAL, adi As String = isaret()
        ' A scale barcode: seven digits, prefix 27, PLU from its digits 3 to 7.
        Dim barkod As String
        Do
            ' Next(10000, 99999) gives five digits, so the barcode is seven characters starting
            ' with 27. The loop redraws until no barcode row already uses it.
            barkod = "27" & New Random().Next(10000, 99999).ToString
        Loop While dal.Degerver("SELECT COUNT(ID) FROM STOKBARKOD WHERE BARKOD = '" & barkod & "'") <> "0"
        Dim stok As Integer = dal.kaydet_Satir_ver("INSERT INTO STOK (ADI, KULLANIMSURESI) VALUES ('" & adi & "', 5); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        dal.kaydet_Satir("INSERT INTO STOKBARKOD (STOKID, BARKOD, BIRIMID, FIYAT1) VALUES (" & stok & ", '" & barkod & "', 1, 12.5)")
        ' Prices are rounded by the constants read at start-up.
        genleDegiskenler.Sabitleri_oku()
        ' The export reads prices from the column named here.
        genleDegiskenler.personel_fiyat_ADI = "FIYAT1"
        ' GetTempFileName creates an empty file for each format; both files are deleted in
        ' Finally.
        Dim dosyalar As String() = {IO.Path.GetTempFileName, IO.Path.GetTempFileName}
        Try
            For tur As Integer = 0 To 1
                Using frm As New teraziDosyasi
                    frm.Show()
                    ' Index 0 produces the Dibal file and index 1 the CAS file, as the checks
                    ' below read them.
                    frm.teraziadi.SelectedIndex = tur
                    frm.yol.Text = dosyalar(tur)
                    frm.olustur.PerformClick()
                End Using
            Next
            Dim dibal As String = IO.File.ReadAllLines(dosyalar(0)).First(Function(l) l.StartsWith(barkod))
            ' The first 54 characters are: the 7-character barcode, the name padded to 25, the
            ' five-digit PLU, "0", the price 12.5 as 000001250 in nine digits, then "0100701".
            ' That is 7 + 25 + 5 + 1 + 9 + 7 = 54.
            Assert.Equal(barkod & adi.PadRight(25) & barkod.Substring(2) & "0" & "000001250" & "0100701", dibal.Substring(0, 54))
            ' The CAS line is split on tabs, and fields 1 to 7 are compared, skipping field 0.
            Dim cas As String() = IO.File.ReadAllLines(dosyalar(1)).First(Function(l) l.Contains(adi)).Split(vbTab)
            ' Expected: the name twice, padded to 25; 1250 right-aligned in 10; the KULLANIMSURESI
            ' value 5 and a 0, each in three characters; the PLU as a number after two spaces; and
            ' 27. For barcode 2712345 the PLU field is "  12345".
            Assert.Equal({adi.PadRight(25), adi.PadRight(25), "1250".PadLeft(10), "  5", "  0", "  " & CInt(barkod.Substring(2)), "27"}, cas.Skip(1).Take(7).ToArray)
        Finally
            dal.kaydet_Satir("DELETE FROM STOK WHERE ID = " & stok)
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID = " & stok)
            For Each d As String In dosyalar
                IO.File.Delete(d)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Checks an EAN check digit over the whole code, so it serves EAN-13 and EAN-8 alike. For
    ''' 96385074, the digits before the check, taken from the right, are 7, 0, 5, 8, 3, 6, 9 with
    ''' weights 3, 1, 3 and so on. That gives 21 + 0 + 15 + 8 + 9 + 6 + 27 = 86, and (10 - 86 Mod
    ''' 10) Mod 10 = 4, the last digit. The outer Mod 10 turns 10 into 0 when the sum is a multiple
    ''' of ten; a non-digit makes CInt throw.
    ''' </summary>
    Private Shared Function ean_gecerli(ByVal barkod As String) As Boolean
        Dim toplam As Integer = 0
        For i As Integer = 0 To barkod.Length - 2
            ' Weights 3 and 1 alternate from the digit next to the check digit.
            toplam += CInt(barkod.Substring(barkod.Length - 2 - i, 1)) * If(i Mod 2 = 0, 3, 1)
        Next
        Return (10 - toplam Mod 10) Mod 10 = CInt(barkod.Substring(barkod.Length - 1))
    End Function

    ''' <summary>
    ''' A right click on the barcode column opens the automatic barcode group. Each generate button
    ''' must fill the row with a valid in-store EAN-13 or EAN-8 that is not yet in use. Saving with
    ''' a third, typed barcode must then store exactly these three.
    ''' </summary>
    <Fact>
    Public Sub stokFRM_sag_tikla_magaza_ici_ean13_ve_ean8_barkod_uretir_yazilanla_kaydeder()
        genleDegiskenler.Sabitleri_oku()
        Dim dal As New DAL, adi As String = isaret()
        Using frm As New stokFRM
            frm.idisi.Text = 0
            frm.Show()
            ' OnCellMouseClick is protected on DataGridView, so the right click is raised through
            ' reflection with column 3 and the target row.
            Dim sagTik As MethodInfo = GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim uretilen As New List(Of String)
            For Each dugme As Button In {frm.siradakibarkodean13, frm.siradakibarkodean8}
                ' Each generated barcode goes into the next row: row 0 for the EAN-13, row 1 for
                ' the EAN-8.
                Dim satir As Integer = uretilen.Count
                sagTik.Invoke(frm.bgrd, New Object() {New DataGridViewCellMouseEventArgs(3, satir, 0, 0, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))})
                Assert.True(frm.otomatikbarkodgrp.Visible)
                dugme.PerformClick()
                ' The grid must be usable again after the generate button has run.
                Assert.True(frm.bgrd.Enabled)
                uretilen.Add(frm.bgrd.Rows(satir).Cells(3).Value.ToString)
            Next
            Assert.Equal(13, uretilen(0).Length)
            Assert.StartsWith("99", uretilen(0))
            Assert.Equal(8, uretilen(1).Length)
            Assert.StartsWith("9", uretilen(1))
            Assert.True(ean_gecerli(uretilen(0)))
            Assert.True(ean_gecerli(uretilen(1)))
            ' The generated codes are not in the database before the save.
            Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM STOKBARKOD WHERE BARKOD IN ('" & uretilen(0) & "','" & uretilen(1) & "')"))
            ' One blank row follows them; saved with a barcode typed into it: exactly these three.
            Assert.Equal(3, frm.bgrd.Rows.Count)
            frm.stokadi.Text = adi
            ' A third barcode with its own prefix is typed into the blank row at index 2.
            uretilen.Add("20" & DateTime.Now.Ticks.ToString.Substring(7))
            hucreye_gir(frm.bgrd, 3, 2, uretilen(2), Keys.Enter)
            frm.kayit.PerformClick()
            Try
                ' Both sides are sorted, so only the set of barcodes is compared, not their order.
                Assert.Equal(uretilen.OrderBy(Function(b) b), dal.data_table("SELECT BARKOD FROM STOKBARKOD WHERE STOKID = " & frm.idisi.Text, "Tablo").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).OrderBy(Function(b) b))
            Finally
                ' Cleanup sits inside the Using block because it needs the saved ID from the form.
                dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID = " & frm.idisi.Text)
                dal.kaydet_Satir("DELETE FROM STOK WHERE ADI = '" & adi & "'")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' A card opened with an unknown barcode from outside already holds that barcode in its first
    ''' row. A second barcode typed under it must be saved too.
    ''' </summary>
    <Fact>
    Public Sub stokFRM_bilinmeyen_barkodla_acilan_karta_ikinci_barkod_yazilir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "21" & DateTime.Now.Ticks.ToString.Substring(7)
        genleDegiskenler.Sabitleri_oku()
        Try
            Using frm As New stokFRM
                ' As the sales screen opens it for a barcode it does not know.
                frm.dis_barkod = barkod & "0"
                ' dis_barkod is set before Show, so the card opens with that barcode in row 0.
                frm.Show()
                frm.stokadi.Text = adi
                ' Only the price is typed into row 0, since its barcode is already there.
                hucreye_gir(frm.bgrd, 4, 0, 5, Keys.Enter)
                hucreye_gir(frm.bgrd, 3, 1, barkod & "1", Keys.Tab)
                hucreye_gir(frm.bgrd, 4, 1, 6, Keys.Enter)
                frm.kayit.PerformClick()
            End Using
            Dim dt As DataTable = dal.data_table("SELECT BARKOD, FIYAT1 FROM STOKBARKOD WHERE STOKID IN (SELECT ID FROM STOK WHERE ADI = '" & adi & "') ORDER BY BARKOD", "Tablo")
            ' Ordered by barcode: suffix 0 with price 5, then suffix 1 with price 6.
            Assert.Equal({barkod & "0 5", barkod & "1 6"}, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Format("{0} {1:0}", r.ItemArray)).ToArray)
        Finally
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID IN (SELECT ID FROM STOK WHERE ADI = '" & adi & "')")
            dal.kaydet_Satir("DELETE FROM STOK WHERE ADI = '" & adi & "'")
        End Try
    End Sub

    ''' <summary>
    ''' For a new card the opening stock group is offered. The saved quantity goes to the chosen
    ''' location, and the grid price goes to the detail row.
    ''' </summary>
    <Fact>
    Public Sub acilisMiktar_yeni_kartin_acilis_stogunu_secilen_lokasyona_yazar()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "25" & DateTime.Now.Ticks.ToString.Substring(7)
        genleDegiskenler.Sabitleri_oku()
        Dim stok As Integer = 0
        Try
            Using frm As New stokFRM
                frm.idisi.Text = 0
                frm.Show()
                frm.stokadi.Text = adi
                hucreye_gir(frm.bgrd, 3, 0, barkod, Keys.Tab)
                hucreye_gir(frm.bgrd, 4, 0, 3, Keys.Enter)
                ' The group appears for a new card once it has a barcode and a price.
                Assert.True(frm.acilisGrup.Visible)
                frm.lokasyonlar.SelectedValue = 1
                frm.miktar.Text = "7"
                frm.kayit.PerformClick()
                ' Read before the form is disposed, for the checks and for cleanup; it stays 0 if
                ' the save fails.
                stok = CInt(frm.idisi.Text)
                ' Opening stock is entered once, on the new card only.
                Assert.False(frm.acilisGrup.Visible)
            End Using
            ' With the barcode and price typed into the grid.
            Assert.Equal(7D, CDec(dal.Degerver("SELECT MIKTAR FROM STOKMIKTAR WHERE LOKASYON = 1 AND BARKOD = '" & barkod & "'")))
            ' The opening stock's detail row carries the price typed into the grid.
            Assert.Equal(3D, CDec(dal.Degerver("SELECT FIYAT FROM FISDETAY WHERE STOKID = " & stok)))
        Finally
            hareketleri_sil(dal, stok)
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE BARKOD = '" & barkod & "'")
        End Try
    End Sub

    ''' <summary>
    ''' A supplier purchase slip must credit the supplier with quantity times price and update the
    ''' barcode's purchase price and stock. It must also be deletable with confirmation.
    ''' </summary>
    <Fact>
    Public Sub stokGris_tedarikci_fisi_alacak_yazar_alis_fiyatini_gunceller_silinir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "24" & DateTime.Now.Ticks.ToString.Substring(7)
        genleDegiskenler.Sabitleri_oku()
        Dim stok As Integer = stok_ac(dal, adi, barkod)
        Dim cari As Integer = dal.kaydet_Satir_ver("INSERT INTO CARI (TURU, ADI) VALUES (4, '" & adi & "'); SELECT ID FROM CARI WHERE ID = SCOPE_IDENTITY()")
        Dim fis As Integer = 0
        Try
            Using frm As New stokGrisFrm
                frm.Show()
                frm.cariAdiT.Text = adi
                ' Typing the supplier's name stores its ID in the box's Tag.
                Assert.Equal(cari.ToString, frm.cariAdiT.Tag.ToString)
                frm.lokasyonlar.SelectedValue = 1
                frm.grd.Rows.Add()
                frm.stok_getir_barkod(barkod, 0)
                ' Column 4 takes the quantity and column 6 the unit price, both set directly;
                ' hesap then recomputes row 0.
                frm.grd.Rows(0).Cells(4).Value = 10
                frm.grd.Rows(0).Cells(6).Value = 3
                frm.hesap(0)
                frm.kayit.PerformClick()
                fis = frm._ID
                Assert.NotEqual(0, fis)
                ' The supplier's credit is 10 × 3 = 30.
                Assert.Equal(30D, CDec(dal.Degerver("SELECT ALACAK FROM CARIHESAP WHERE FISID = " & fis & " AND CARIID = " & cari)))
                Assert.Equal(3D, CDec(dal.Degerver("SELECT ALISFIYATI FROM STOKBARKOD WHERE BARKOD = '" & barkod & "'")))
                Assert.Equal(10D, CDec(dal.Degerver("SELECT MIKTAR FROM STOKMIKTAR WHERE LOKASYON = 1 AND BARKOD = '" & barkod & "'")))
                onaylayarak_tikla(frm.sil)
                ' After a confirmed delete the form holds no slip, with _ID 0, and the slip's
                ' details are gone.
                Assert.Equal(0, frm._ID)
            End Using
            Assert.Equal("0", dal.Degerver("SELECT COUNT(ID) FROM FISDETAY WHERE FISID = " & fis))
        Finally
            ' Account entries and the header are deleted before hareketleri_sil removes the stock;
            ' the supplier goes last.
            dal.kaydet_Satir("DELETE FROM CARIHESAP WHERE CARIID = " & cari)
            dal.kaydet_Satir("DELETE FROM BASLIK WHERE ID = " & fis)
            hareketleri_sil(dal, stok)
            dal.kaydet_Satir("DELETE FROM CARI WHERE ID = " & cari)
        End Try
    End Sub

    ''' <summary>
    ''' A menu card gets one component with a quantity, a price and the choice flag. It is saved
    ''' into MENU and reloaded through the menu list.
    ''' </summary>
    <Fact>
    Public Sub stokMenu_bilesenleri_kaydeder_listeden_acilir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "23" & DateTime.Now.Ticks.ToString.Substring(7)
        Dim menu As Integer = dal.kaydet_Satir_ver("INSERT INTO STOK (ADI) VALUES ('" & adi & "M'); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        Dim bilesen As Integer = stok_ac(dal, adi, barkod)
        Try
            Using frm As New stokMenuFRM
                frm.Show()
                ' Typing the menu card's name loads its ID into _ID.
                frm.anastokadi.Text = adi & "M"
                Assert.Equal(menu, frm._ID)
                frm.grd.Rows.Add()
                frm.stok_getir_barkod(barkod, 0)
                ' Quantity, price and the choice box are typed in after the lookup.
                frm.grd.Rows(0).Cells(3).Value = 2
                frm.grd.Rows(0).Cells(4).Value = 1.5
                frm.grd.Rows(0).Cells(5).Value = True
                frm.kayit.PerformClick()
            End Using
            ' MENU rows are keyed by the parent stock, and exactly one row is expected.
            Dim dt As DataTable = dal.data_table("SELECT STOKID, MIKTAR, FIYAT, SECILIR FROM MENU WHERE USTSTOKID = " & menu, "Tablo")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(bilesen, CInt(dt.Rows(0)("STOKID")))
            Assert.Equal(2D, CDec(dt.Rows(0)("MIKTAR")))
            Assert.Equal(1.5D, CDec(dt.Rows(0)("FIYAT")))
            Assert.True(CBool(dt.Rows(0)("SECILIR")))
            Using frm As New stokMenuFRM
                frm.Show()
                Assert.True(modalda(Of stokMenulistesi)(Sub() frm.menulistesi.PerformClick(),
                    Sub(l)
                        ' Appending "" turns a Nothing cell value into an empty string, so rows
                        ' with an empty name simply fail the match.
                        Dim satir As DataGridViewRow = l.liste.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value & "" = adi & "M")
                        l.liste.CurrentCell = satir.Cells(1)
                        l.sec.PerformClick()
                    End Sub))
                Assert.Equal(menu, frm._ID)
                Assert.Equal(adi & "M", frm.anastokadi.Text)
                Assert.Equal(barkod, frm.grd.Rows(0).Cells(1).Value.ToString)
            End Using
        Finally
            dal.kaydet_Satir("DELETE FROM MENU WHERE USTSTOKID = " & menu)
            dal.kaydet_Satir("DELETE FROM STOK WHERE ID IN (" & menu & "," & bilesen & ")")
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID = " & bilesen)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter form opened from the stock list must add, change and delete a product note
    ''' with its extra price, leaving the table's row count as it was.
    ''' </summary>
    <Fact>
    Public Sub stokListesi_urun_notlari_not_ekler_degistirir_siler()
        Dim dal As New DAL, adi As String = isaret()
        ' Row count before the test, compared with the count after the delete.
        Dim sayi As String = dal.Degerver("SELECT COUNT(*) FROM YEMEKNOTLARI")
        ' Filled inside the modal callback and checked after the form closes.
        Dim sonuc As New List(Of Decimal)
        Try
            Using frm As New stokListesi
                frm.Show()
                Assert.True(modalda(Of parametlerfRM)(Sub() frm.URUNNOTLARI.PerformClick(),
                    Sub(p)
                        ' The form must be editing the YEMEKNOTLARI table.
                        Assert.Equal("YEMEKNOTLARI", p.Tablosu)
                        ' a note and its price typed into the empty row at the end, then changed and deleted
                        Dim satir As Integer = p.grd.Rows.Count - 1
                        hucreye_gir(p.grd, 1, satir, adi, Keys.Enter)
                        hucreye_gir(p.grd, 2, satir, "2.50", Keys.Enter)
                        p.kayit.PerformClick()
                        ' After the first save, the extra price is 2.50 and the row count is one
                        ' higher.
                        sonuc.Add(CDec(dal.Degerver("SELECT EKFIYAT FROM YEMEKNOTLARI WHERE ADI = '" & adi & "'")))
                        sonuc.Add(CDec(dal.Degerver("SELECT COUNT(*) FROM YEMEKNOTLARI")))
                        hucreye_gir(p.grd, 2, satir, "3", Keys.Enter)
                        p.kayit.PerformClick()
                        sonuc.Add(CDec(dal.Degerver("SELECT EKFIYAT FROM YEMEKNOTLARI WHERE ADI = '" & adi & "'")))
                        p.grd.Rows(satir).Selected = True
                        ' Delete is raised on the grid with the note's row selected; the save that
                        ' follows removes the row from the table.
                        Cagir(p.grd, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                        p.kayit.PerformClick()
                    End Sub))
            End Using
            ' The expected values are 2.5, the earlier count plus one, then 3 after the change.
            Assert.Equal({2.5D, CDec(sayi) + 1, 3D}, sonuc)
            Assert.Equal(sayi, dal.Degerver("SELECT COUNT(*) FROM YEMEKNOTLARI"))
        Finally
            dal.kaydet_Satir("DELETE FROM YEMEKNOTLARI WHERE ADI = '" & adi & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Links a meal note to a stock card on the notes tab and unlinks it, checking both the list
    ''' box and STOKNOT.
    ''' </summary>
    <Fact>
    Public Sub stokFRM_yemek_notunu_urune_baglar_ve_cikarir()
        Dim dal As New DAL, adi As String = isaret()
        Dim stok As Integer = dal.kaydet_Satir_ver("INSERT INTO STOK (ADI) VALUES ('" & adi & "'); SELECT ID FROM STOK WHERE ID = SCOPE_IDENTITY()")
        Dim notid As Integer = dal.kaydet_Satir_ver("INSERT INTO YEMEKNOTLARI (ADI, EKFIYAT) VALUES ('" & adi & "', 1); SELECT ID FROM YEMEKNOTLARI WHERE ID = SCOPE_IDENTITY()")
        genleDegiskenler.Sabitleri_oku()
        ' The mode setting is global; its value is saved here and restored in Finally so other
        ' tests see it unchanged.
        Dim restoran As Boolean = genleDegiskenler.RESTORANTMI
        ' The meal notes tab is shown in restaurant mode.
        genleDegiskenler.RESTORANTMI = True
        Try
            Using frm As New stokFRM
                ' Opening with the stock's ID loads the existing card.
                frm.idisi.Text = stok
                frm.Show()
                frm.TabControl1.SelectedTab = frm.TabPage2
                frm.tumu.SelectedValue = notid
                ' The chosen note must appear in bizimkiler, whose items are DataRowView rows, and
                ' one STOKNOT link row must exist.
                frm.eklebtn.PerformClick()
                Assert.Equal({adi}, frm.bizimkiler.Items.Cast(Of DataRowView).Select(Function(r) r("ADI").ToString).ToArray)
                Assert.Equal("1", dal.Degerver("SELECT COUNT(*) FROM STOKNOT WHERE STOKID = " & stok & " AND NOTID = " & notid))
                frm.bizimkiler.SelectedIndex = 0
                ' Removing the only item empties the list and deletes the link row.
                frm.cikarbtn.PerformClick()
                Assert.Equal(0, frm.bizimkiler.Items.Count)
            End Using
            Assert.Equal("0", dal.Degerver("SELECT COUNT(*) FROM STOKNOT WHERE STOKID = " & stok))
        Finally
            genleDegiskenler.RESTORANTMI = restoran
            dal.kaydet_Satir("DELETE FROM STOKNOT WHERE STOKID = " & stok)
            dal.kaydet_Satir("DELETE FROM YEMEKNOTLARI WHERE ID = " & notid)
            dal.kaydet_Satir("DELETE FROM STOK WHERE ID = " & stok)
        End Try
    End Sub

    ''' <summary>
    ''' Searching the stock list by barcode must find the card and show the opening stock under the
    ''' location's name. It must also list the card's one movement with a running balance of 4.
    ''' </summary>
    <Fact>
    Public Sub stokListesi_barkodla_bulur_lokasyon_miktarini_ve_hareketleri_gosterir()
        Dim dal As New DAL, adi As String = isaret()
        Dim barkod As String = "22" & DateTime.Now.Ticks.ToString.Substring(7)
        genleDegiskenler.Sabitleri_oku()
        genleDegiskenler.personel_fiyat_ADI = "FIYAT1"
        Dim stok As Integer = stok_ac(dal, adi, barkod)
        ' An opening stock of 4 at location 1 with price 2 is recorded through acilisMiktar
        ' directly, without its form.
        With New acilisMiktar
            .Lokasyon_S = 1 : .Adet_S = 4 : .Fiyat_S = 2 : .stokid_S = stok : .barkod_S = barkod
            .kaydet()
        End With
        Try
            Using frm As New stokListesi
                frm.Show()
                frm.ara.Text = barkod
                ' The search box's private Enter handler is invoked through reflection, as in the
                ' account list test.
                GetType(stokListesi).GetMethod("ara_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {frm.ara, New KeyEventArgs(Keys.Enter)})
                Assert.Equal(1, frm.grd.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                Assert.Equal(adi, frm.grd.Rows(0).Cells("ADI").Value.ToString)
                ' The grid has one column per location, named after it, so location 1's name is
                ' read to address its column.
                Dim merkez As String = dal.Degerver("SELECT ADI FROM LOKASYON WHERE ID = 1")
                Assert.Equal(4D, CDec(frm.grd.Rows(0).Cells(merkez).Value))
                frm.grd.CurrentCell = frm.grd.Rows(0).Cells(1)
                frm.hareketler.PerformClick()
                Assert.Equal(1, frm.detay_grd.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' The single movement's running balance equals the opening quantity.
                Assert.Equal(4D, CDec(frm.detay_grd.Rows(0).Cells("DEVIR").Value))
            End Using
        Finally
            hareketleri_sil(dal, stok)
            dal.kaydet_Satir("DELETE FROM STOKBARKOD WHERE STOKID = " & stok)
        End Try
    End Sub

    ''' <summary>
    ''' A picture path set on the account card and on the stock card must show the picture at once
    ''' and be stored as given.
    ''' </summary>
    <Fact>
    Public Sub kart_ve_stokFRM_dosyadan_secilen_resmi_gosterir_ve_yolunu_kaydeder()
        Dim dal As New DAL, adi As String = isaret()
        Dim dosya As String = IO.Path.Combine(IO.Path.GetTempPath, adi & ".jpg")
        ' An 8 by 8 bitmap saved as JPEG gives a real image file to load.
        Using b As New Bitmap(8, 8)
            b.Save(dosya, Imaging.ImageFormat.Jpeg)
        End Using
        genleDegiskenler.Sabitleri_oku()
        Try
            ' The file dialog puts the chosen file's path into TextBox1.
            Using frm As New kart
                frm.Show()
                frm.yeni.PerformClick()
                frm.cra.Text = adi
                frm.carituru.SelectedValue = 1
                ' Setting the path text is enough for the form to load the picture into resim.
                frm.TextBox1.Text = dosya
                Assert.NotNull(frm.resim.BackgroundImage)
                ' the photo and the camera button lie inside the form, not cut off at its right
                Assert.InRange(frm.webcambtn.Right, frm.resim.Left, frm.ClientSize.Width)
                frm.kayit.PerformClick()
            End Using
            Using frm As New stokFRM
                frm.idisi.Text = 0
                frm.Show()
                frm.stokadi.Text = adi
                frm.TextBox1.Text = dosya
                Assert.NotNull(frm.resim.BackgroundImage)
                frm.kayit.PerformClick()
            End Using
            ' Both tables keep the full path exactly as it was set.
            Assert.Equal(dosya, dal.Degerver("SELECT RESIM FROM CARI WHERE ADI = '" & adi & "'"))
            Assert.Equal(dosya, dal.Degerver("SELECT RESIM FROM STOK WHERE ADI = '" & adi & "'"))
        Finally
            dal.kaydet_Satir("DELETE FROM CARI WHERE ADI = '" & adi & "'")
            dal.kaydet_Satir("DELETE FROM STOK WHERE ADI = '" & adi & "'")
        End Try
    End Sub

End Class

''' <summary>
''' Tests in this collection do not run in parallel with other collections; KartStokTests joins it
''' through its Collection attribute. The helpers scan Application.OpenForms, and several tests
''' change global genleDegiskenler values and share database rows. Tests of other collections
''' running at the same time could disturb all of these.
''' </summary>
<CollectionDefinition("kartstok", DisableParallelization:=True)>
Public Class KartStokKoleksiyonu
End Class
