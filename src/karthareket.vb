''' <summary>
''' Edits one CARIHESAP row for a CARI record chosen by name in cariadi. Load fills the type and
''' currency combos and the hstblL name table, then shows the row given by islemID through Bul.
''' Typing a name resolves carikodu from hstblL, and kayit and sil send islemID, carikodu and the
''' field values to DAL.row_Save. islemID and carikodu are the shared state: both start at 0, kayit
''' refuses to save while carikodu is 0, and yeni resets both. Closing refreshes kartListe only when
''' listedenmi is True.
''' </summary>
Public Class karthareket
    ''' <summary>
    ''' 0 means no CARI record has been resolved from cariadi, and kayit_Click does nothing while it
    ''' stays 0.
    ''' </summary>
    Public carikodu As Integer = 0
    Public islemID As Integer
    ''' <summary>
    ''' Filled by auto_Complate_text. cariadi_TextChanged reads its keys as the CARI code and
    ''' compares its values with the typed name.
    ''' </summary>
    Private hstblL As New Hashtable
    Public listedenmi As Boolean = False
    Private Sub cariHesap_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Errors from the kartListe calls are cleared, so a failed refresh does not stop the form
        ' from closing.
        On Error Resume Next

        If listedenmi = True Then
            kartListe.listeyi_doldur()
            genleDegiskenler.grd_boy_ayarla(kartListe.grd)
            kartListe.cari_extre_Liste()
        End If

        Err.Clear()
    End Sub

    Private Sub cariHesap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Execution continues past any failing step. The check at the end logs whatever error is
        ' still set, under the form name with a _load suffix.
        On Error Resume Next
        Dim nsn As New DAL
        Dim Language As New Language
        Dim Errorr As Errorr
        Me.Top = 62
        ' The rows are fixed heights: the form is made tall enough to show the button row below them.
        Me.ClientSize = New Size(Me.ClientSize.Width, anapanel.GetRowHeights().Sum())
        Language.dilSecimi(Me)

        nsn.combo_Doldur("SELECT ID,AD AS ADI FROM ODEMETIPLARI WHERE CARIHESAPTAGOSTER = 1", islemTuru)
        nsn.combo_Doldur("SELECT  ID,ADI FROM  PARABIRIMLERI", parabirimi)

        hstblL = nsn.auto_Complate_text("SELECT ID, ADI FROM CARI WHERE (ID NOT IN (SELECT CARIID FROM ODEMETIPLARI WHERE (ID = 1 OR ID =2 OR ID =3 OR ID =8 OR ID =9 OR ID =10)))", cariadi, False)
        genleDegiskenler.klavye_yerlestir(cariadi)
        ' A movement to edit (KartListe sets islemID) is shown once its type and currency lists are filled.
        If islemID <> 0 Then Bul(islemID)

        If Err.Number <> 0 Then Errorr = New Errorr : Errorr.WriteLog(Me.Name + "_load" + Err.Description, "")
        Err.Clear()
    End Sub

    Private Sub cariadi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cariadi.TextChanged
        On Error Resume Next
        ' The trimmed text must match a stored name exactly. The scan then takes the key of the
        ' first entry whose value equals the text. Anything else resets carikodu to 0, so a partly
        ' typed name cannot be saved.
        If hstblL.ContainsValue(cariadi.Text.Trim) Then
            Dim a As Object
            Dim dizi As IDictionaryEnumerator = hstblL.GetEnumerator

            While dizi.MoveNext
                a = dizi.Current
                If a.Value = cariadi.Text Then
                    carikodu = a.key : Exit While
                End If
            End While
        Else
            carikodu = 0
        End If
        Err.Clear()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox3.KeyPress
        On Error Resume Next
        Dim txt As New TextBox
        txt = sender

        ' Backspace passes unchanged. A comma, and any other code below 46 such as a space, is
        ' turned into a dot. A typed dot itself (46) falls through to the last branch and is
        ' rejected. c or C empties the box, and every other non-digit is swallowed.
        If Asc(e.KeyChar) = 8 Then
        ElseIf Asc(e.KeyChar) = 44 Then
            e.KeyChar = "."
        ElseIf Asc(e.KeyChar) < 46 Then
            e.KeyChar = "."
        ElseIf e.KeyChar = "c" Or e.KeyChar = "C" Then
            e.Handled = True : txt.Text = ""
        ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
        Err.Clear()
    End Sub

    Private Sub kayit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kayit.Click
        On Error Resume Next

        Dim satirlar As Hashtable = New Hashtable
        Dim dizi As ArrayList = New ArrayList
        Dim nsn As New DAL
        ' Nothing is saved without a resolved CARI code.
        If carikodu = 0 Then
            Exit Sub
        End If
        ' Non-numeric amounts become "0", and if both end up "0" nothing is saved. For example,
        ' ALACAK "abc" and BORC "" both become "0", and the click returns.
        If Not IsNumeric(TextBox2.Text) Then TextBox2.Text = "0"
        If Not IsNumeric(TextBox3.Text) Then TextBox3.Text = "0"
        If TextBox2.Text = "0" And TextBox3.Text = "0" Then Exit Sub
        ' Keys are CARIHESAP column names. ID carries islemID, which is 0 after yeni or when the
        ' form opens without a row.
        satirlar.Add("ID", islemID)
        satirlar.Add("FISID", "0")
        satirlar.Add("CARIID", carikodu)
        satirlar.Add("ODEMETIPI", islemTuru.SelectedValue.ToString)
        satirlar.Add("PARABIRIMI", parabirimi.SelectedValue.ToString)
        satirlar.Add("KUR", TextBox1.Text)
        satirlar.Add("TARIH", tarih.Value.ToString)
        satirlar.Add("KASANO", genleDegiskenler.KASANO)
        satirlar.Add("ALACAK", TextBox2.Text)
        satirlar.Add("BORC", TextBox3.Text)
        satirlar.Add("NOTU", notu.Text)

        nsn.row_Save("CARIHESAP", satirlar, DAL.Tur.Kaydet)


        ' Unless nsn.E is "E", islemID takes its value, so a later save or delete from the same
        ' form carries that ID instead of 0.
        If nsn.E <> "E" Then
            islemID = nsn.E
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If

        If Err.Number <> 0 Then Dim Errorr = New Errorr : Errorr.WriteLog(Me.Name + "_kayit" + Err.Description, "")
        Err.Clear()
    End Sub

    Public Sub Bul(ByVal ID As Integer)
        On Error Resume Next
        Dim nsn As New DAL
        Dim tablom As New DataTable
        Dim sql As String
        hstblL.Clear()


        ' The name table is rebuilt before the row is read, so the cariadi assignment below
        ' resolves against current names.
        hstblL = nsn.auto_Complate_text("SELECT ID, ADI FROM CARI WHERE (ID NOT IN (SELECT CARIID FROM ODEMETIPLARI WHERE (ID = 1 OR ID =2 OR ID =3 OR ID =8 OR ID =9 OR ID =10)))", cariadi, False)

        sql = "SELECT ID, CARIID, TARIH, ODEMETIPI, PARABIRIMI, KUR, ALACAK, BORC,NOTU FROM CARIHESAP WHERE ID=" & ID
        tablom = nsn.data_table(sql, "Tablo")

        ' If no row has this ID, the fields keep their values, and the name lookup below uses the
        ' current carikodu.
        If tablom.Rows.Count > 0 Then
            islemID = tablom.Rows(0)("ID")
            carikodu = tablom.Rows(0)("CARIID")
            tarih.Value = tablom.Rows(0)("TARIH")
            islemTuru.SelectedValue = tablom.Rows(0)("ODEMETIPI")
            parabirimi.SelectedValue = tablom.Rows(0)("PARABIRIMI")
            TextBox1.Text = _yuvarla(tablom.Rows(0)("KUR"))
            TextBox2.Text = _yuvarla(tablom.Rows(0)("ALACAK"))
            TextBox3.Text = _yuvarla(tablom.Rows(0)("BORC"))
            notu.Text = tablom.Rows(0)("NOTU").ToString
        End If
        ' Assigning Text raises cariadi_TextChanged, which resolves carikodu again from hstblL.
        ' The caret is then put at the end of the name.
        cariadi.Text = nsn.Degerver("SELECT ADI FROM CARI WHERE ID = " & carikodu)
        cariadi.SelectionStart = cariadi.Text.Length
        If Err.Number <> 0 Then Dim Errorr = New Errorr : Errorr.WriteLog(Me.Name + "_bul" + Err.Description, "")
        Err.Clear()
    End Sub

    Private Sub yeni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles yeni.Click
        cariadi.Text = ""
        TextBox2.Text = ""
        ' The rate box returns to 1 while the amount boxes are emptied.
        TextBox1.Text = "1"
        TextBox3.Text = ""
        islemID = 0
        carikodu = 0
        notu.Text = ""
        cariadi.Focus()
    End Sub

    Private Sub sil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sil.Click
        On Error Resume Next

        Dim satirlar As Hashtable = New Hashtable
        Dim dizi As ArrayList = New ArrayList
        Dim nsn As New DAL
        ' Delete only goes ahead when the ALACAK box holds a number, and only ID is sent.
        If Not IsNumeric(TextBox2.Text) Then
            Exit Sub
        End If

        satirlar.Add("ID", islemID)


        nsn.row_Save("CARIHESAP", satirlar, DAL.Tur.Sil)

        If nsn.E <> "E" Then
            Dim bos_doldur As New bsn
            bos_doldur.doldur_text(Me)
            ' Reset so that a following save is not sent with the deleted row's ID.
            islemID = 0

            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silindi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If

        If Err.Number <> 0 Then Dim Errorr = New Errorr : Errorr.WriteLog(Me.Name + "_sil" + Err.Description, "")
        Err.Clear()
    End Sub

    Private Sub kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub kartodeme_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kartodeme.MouseDown
        ' Releasing the capture and passing WM_NCLBUTTONDOWN (&HA1) with HTCAPTION (2) to
        ' DefWndProc lets the user drag the window by the kartodeme control.
        kartodeme.Capture = False
        Dim msg As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
        Me.DefWndProc(msg)
    End Sub
End Class
