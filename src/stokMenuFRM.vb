' Edits a menu, meaning a list of stock items stored in MENU rows under one main stock item whose
' ID is held in _ID. The main item is chosen by typing its exact name or by picking it from the
' list form. Grid rows are filled by looking up a stock ID, a barcode or a name. Saving rewrites
' every MENU row for _ID in one call, and deleting removes them. Load must run first, because the
' name lookups read the tables it fills. Each handler resumes past errors and logs the last one at
' its end.
Imports System.Data.SqlClient
Public Class stokMenuFRM
    Dim hstbl As New Hashtable
    ''' <summary>
    ''' Keys are stock IDs and values are names, as the name column lookup uses them: a value match
    ''' gives the key that is written into column 0.
    ''' </summary>
    Dim hstbls As New Hashtable
    ''' <summary>
    ''' Same ID-to-name table, used only to turn the text typed into anastokadi into _ID.
    ''' </summary>
    Dim hstblAnaStok As New Hashtable
    ''' <summary>
    ''' Never placed on the form here; it only carries the autocomplete name list that Load fills
    ''' and the name column editor copies.
    ''' </summary>
    Dim stok As New TextBox
    ''' <summary>
    ''' Zero means no main item is chosen, and save and delete then return at once.
    ''' </summary>
    Public _ID As Integer = 0


    Private Sub kayit_Click(sender As System.Object, e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        Dim dal As New DAL
        Dim ht As Hashtable
        Dim arrList As New ArrayList
        Dim hst As New Hashtable
        If _ID = 0 Then Exit Sub
        ' The grid's last row is treated as the blank entry row. With 4 rows, the loop saves
        ' indexes 0 to 2, and a count of 1 means there is nothing to save.
        If grd.Rows.Count = 1 Then Exit Sub
        arrList.Clear()
        hst.Clear()
        ' All stored rows for this main item are removed first in the same batch. A save therefore
        ' replaces the whole menu instead of adding to it.
        If _ID <> 0 Then
            hst.Add("USTSTOKID", _ID)
            hst.Add("TABLO", "MENU") : hst.Add("IS", "SIL") : arrList.Add(hst)
        End If
        For i = 0 To grd.Rows.Count - 2
            ht = New Hashtable
            ht.Add("ID", "")
            ht.Add("TABLO", "MENU")
            ht.Add("USTSTOKID", _ID)
            ' Cells 0, 1, 3, 4 and 5 are saved, and the name in cell 2 is left out because bul
            ' reads it back from STOK.
            ht.Add("STOKID", grd.Rows(i).Cells(0).Value)
            ht.Add("BARKOD", grd.Rows(i).Cells(1).Value)
            ht.Add("MIKTAR", grd.Rows(i).Cells(3).Value)
            ht.Add("FIYAT", grd.Rows(i).Cells(4).Value)
            ht.Add("SECILIR", grd.Rows(i).Cells(5).Value)
            ht.Add("IS", "KAYIT")
            arrList.Add(ht)

        Next
        ' The delete entry and every row entry are passed together in one list, and the outcome is
        ' read from E afterwards.
        dal.row_Save_TRANS(arrList)
        If dal.E <> "E" Then
            ' Using disposes the default instance after the dialog, so the next use gets a fresh
            ' form. The failure branch therefore leaves SES at a new instance's starting value.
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
        ' Under Resume Next a failing step does not stop the method, and Err holds only the most
        ' recent error, which is logged with the method tag.
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_kayit" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub sil_Click(sender As System.Object, e As System.EventArgs) Handles sil.Click
        On Error Resume Next
        Dim dal As New DAL
        Dim hst As New Hashtable
        Dim i As Integer = 0
        If _ID = 0 Then Exit Sub
        mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
        ' mesajBoxfrm is shown through its default instance and not disposed, so its DialogResult
        ' is read after the dialog closes.
        mesajBoxfrm.ShowDialog()

        If mesajBoxfrm.DialogResult = DialogResult.OK Then
            hst.Clear()
            hst.Add("USTSTOKID", _ID)
            dal.row_Save("MENU", hst, DAL.Tur.Sil)
            If dal.E <> "E" Then
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "silindi"
                    OtomatikMesaj.SES = False
                    OtomatikMesaj.ShowDialog()
                End Using
            ' Clearing _ID and the grid makes a later save return early until a main item is
            ' chosen again.
            _ID = 0
            anastokadi.Text = ""
            grd.Rows.Clear()
            Else
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "silinemedi"
                    OtomatikMesaj.ShowDialog()
                End Using
            End If
        
        End If
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_sil" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub grd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit
        On Error Resume Next
        ' The helper receives this handler's own address, and when it returns True the edit is not
        ' handled here.
        If yeni_satirda_sonra_calistir(grd, sender, e, AddressOf grd_CellEndEdit) Then Exit Sub
        Dim satir, kolon As Integer
        Dim adi As String
        kolon = e.ColumnIndex
        satir = e.RowIndex
        If satir < 0 Then Exit Sub
        ' Column 0 looks up by stock ID, column 1 by barcode and column 2 by name, while edits in
        ' other columns trigger no lookup.
        If kolon = 0 Then
            stok_getir_stk_kodu(grd.Rows(satir).Cells(0).Value, satir)

        ElseIf kolon = 1 Then
            stok_getir_barkod(grd.Rows(satir).Cells(1).Value, satir, 1, 0)
        ElseIf kolon = 2 Then
            With grd
                If satir < 0 Then Exit Sub
                adi = (.Rows(satir).Cells(2).Value)
                If adi.ToString <> "" Then
                    ' Reverse search over the name table. With duplicate names, the first match in
                    ' the Hashtable's unordered enumeration wins. An unknown name clears only cell
                    ' 0.
                    If hstbls.ContainsValue((adi)) Then
                        For Each dr In hstbls
                            If dr.Value = adi.ToString Then
                                .Rows(satir).Cells(0).Value = dr.key
                                stok_getir_stk_kodu(.Rows(satir).Cells(0).Value, satir)
                                Exit For
                            End If
                        Next
                    Else
                        .Rows(satir).Cells(0).Value = ""
                    End If
                Else
                    .Refresh()
                End If
            End With
        End If
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_grd_cellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Runs on every keystroke, so _ID stays 0 until the text equals a loaded name exactly, and any
    ''' other text turns save and delete into no-ops.
    ''' </summary>
    Private Sub anastokadi_TextChanged(sender As Object, e As System.EventArgs) Handles anastokadi.TextChanged
        On Error Resume Next
        If hstblAnaStok.ContainsValue(anastokadi.Text) Then
            For Each dr In hstblAnaStok
                If dr.Value = anastokadi.Text Then
                    _ID = dr.key
                    Exit For
                End If
            Next
        Else
            _ID = 0
        End If
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_anastokadi_textChanged" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Fills one grid row from STOK and resets quantity to 1, price to 0 and the flag to False. The
    ''' inner join returns nothing for a stock with no barcode, which leaves the row as it was. With
    ''' several barcodes, the last one read stays.
    ''' </summary>
    Public Sub stok_getir_stk_kodu(stok_Id As Integer, satir As Integer)
        On Error Resume Next
        Dim dal As New DAL
        Dim data_reader As SqlDataReader
        Dim sql As String = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOK.ID =" & stok_Id
        data_reader = dal.data_redaer(sql)
        If data_reader.HasRows Then
            While data_reader.Read
                grd.Rows(satir).Cells(0).Value = data_reader("ID").ToString
                grd.Rows(satir).Cells(1).Value = data_reader("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = data_reader("ADI").ToString
                grd.Rows(satir).Cells(3).Value = 1
                grd.Rows(satir).Cells(4).Value = 0
                grd.Rows(satir).Cells(5).Value = False
            End While
        End If
        ' The reader is closed even when no row matched.
        If data_reader IsNot Nothing Then data_reader.Close()
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_stok_getir_stk_kodu" & Err.Description, "")
        End If
        Err.Clear()

    End Sub
    ''' <summary>
    ''' Same row fill as the ID lookup, but keyed by barcode text.
    ''' </summary>
    Public Sub stok_getir_barkod(barkod As String, satir As Integer, Optional adet As Double = 1, Optional eldeki_adet As Double = 0)
        On Error Resume Next
        Dim dal As New DAL
        Dim data_reader As SqlDataReader
        ' Single quotes are doubled so the barcode stays one SQL literal; O'K becomes 'O''K'.
        Dim sql As String = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOKBARKOD.BARKOD  ='" & Replace(barkod, "'", "''") & "'"
        data_reader = dal.data_redaer(sql)
        If data_reader.HasRows Then
            While data_reader.Read
                grd.Rows(satir).Cells(0).Value = data_reader("ID").ToString
                grd.Rows(satir).Cells(1).Value = data_reader("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = data_reader("ADI").ToString
                grd.Rows(satir).Cells(3).Value = 1
                grd.Rows(satir).Cells(4).Value = 0
                grd.Rows(satir).Cells(5).Value = False
            End While
        End If
        If data_reader IsNot Nothing Then data_reader.Close()
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub stokUretim_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dal As New DAL
        Dim lang As New Language
        lang.dilSecimi(Me)
        Me.Top = 40
        ' Height is taken from secren_h minus 60, with the top fixed at 40.
        Me.Height = secren_h - 60
        ' Both tables come from the same query, and each call also fills the autocomplete list of
        ' the control passed in.
        hstbls = dal.auto_Complate_text("SELECT ID,ADI FROM STOK", stok, False)
        Me.hstblAnaStok = dal.auto_Complate_text("SELECT ID,ADI FROM STOK", anastokadi, False)
        grd_duzenle(grd)
        grd_boy_ayarla(grd)
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Attaches name autocomplete to the editor of column 2 and the key filter to every editor.
    ''' </summary>
    Private Sub grd_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
        On Error Resume Next
        If grd.CurrentCell.ColumnIndex = 2 AndAlso TypeOf e.Control Is TextBox Then
            Dim comboBox As TextBox = DirectCast(e.Control, TextBox)
            comboBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            comboBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            comboBox.AutoCompleteCustomSource = stok.AutoCompleteCustomSource
        End If
        ' The grid reuses its editing control, so the handler is removed before it is added to
        ' keep only one subscription.
        RemoveHandler e.Control.KeyPress, AddressOf numeric_tus
        AddHandler e.Control.KeyPress, AddressOf numeric_tus
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_grdeditingControl_showing" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Sub numeric_tus(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        'HAM SAYISAL DEGER ALMAYA YARAR   ENTER TUSUNUN KAYBI DURUMUNDA NOT OLMALI 
        On Error Resume Next
        ' Only columns after the name (quantity, price, flag) are filtered. Accepted codes are
        ' 48–57 (Keys.D0–D9), 8 (Back), 46 (Keys.Delete) and 43.
        If grd.CurrentCell.ColumnIndex > 2 Then
            ' A comma (44) becomes '.', whose code 46 equals Keys.Delete, so the dot passes the
            ' allowed list below.
            If Convert.ToInt16(e.KeyChar) = 44 Then e.KeyChar = "." '  virgul yakalandi
            Select Case Convert.ToInt16(e.KeyChar)
                Case Keys.D0 To Keys.D9, Keys.Back, Keys.Delete, 43
                    e.Handled = False
                Case Else
                    e.Handled = True
            End Select
        End If
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_numeric_tus" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub menulistesi_Click(sender As Object, e As System.EventArgs) Handles menulistesi.Click
        On Error Resume Next
        ' The list form is shown modally and disposed at the end of the block.
        Using listeFrm As New stokMenulistesi
            listeFrm.ShowDialog()
            ' bul runs after the list closes whatever the dialog result, as long as the list
            ' holds a nonzero ID.
            If listeFrm.ID <> 0 Then bul(listeFrm.ID, listeFrm.stokADI)

        End Using
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_menulistesi.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Reloads the grid with the stored MENU rows of one main item.
    ''' </summary>
    Private Sub bul(gelen_ID As Integer, gelen_adi As String)
        On Error Resume Next
        Dim dal As New DAL
        Dim dr As SqlDataReader
        Dim sql As String = ""
        Dim i As Integer
        ' The grid is cleared before the query, so a main item with no rows leaves it empty while
        ' _ID and the name box keep their previous values.
        grd.Rows.Clear()
        sql = "SELECT MENU.STOKID, MENU.BARKOD,STOK.ADI,MENU.MIKTAR,MENU.SECILIR,MENU.FIYAT FROM  MENU INNER JOIN STOK ON MENU.STOKID = STOK.ID WHERE MENU.USTSTOKID = " & gelen_ID
        dr = dal.data_redaer(sql)
        i = 0
        If dr.HasRows Then
            While dr.Read
                ' Each read row appends one grid row, and i tracks its index.
                grd.Rows.Add(1)
                grd.Rows(i).Cells(0).Value = dr("STOKID").ToString
                grd.Rows(i).Cells(1).Value = dr("BARKOD").ToString
                grd.Rows(i).Cells(2).Value = dr("ADI").ToString
                grd.Rows(i).Cells(3).Value = _yuvarla(dr("MIKTAR").ToString)
                grd.Rows(i).Cells(4).Value = _yuvarla(dr("FIYAT").ToString)
                grd.Rows(i).Cells(5).Value = dr("SECILIR").ToString
                i = i + 1
            End While
            ' Setting the text first fires TextChanged, which sets _ID from the name table. The
            ' next line then overwrites it, so the picked ID wins even when names repeat.
            anastokadi.Text = gelen_adi
            _ID = gelen_ID
        End If
        If dr IsNot Nothing Then dr.Close()
        If Err.Number <> 0 Then
            Dim errs As New Errorr
            errs.WriteLog(Me.Name & "_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Starts a new menu by clearing the main item and every grid row.
    ''' </summary>
    Private Sub yeni_Click(sender As Object, e As System.EventArgs) Handles yeni.Click
        anastokadi.Text = "" : _ID = 0
        grd.Rows.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As System.Object, e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

   
    ''' <summary>
    ''' Releases mouse capture and sends WM_NCLBUTTONDOWN (&amp;HA1) with HTCAPTION (2), so Windows
    ''' drags the form as if its title bar were held.
    ''' </summary>
    Private Sub stokmenu_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles stokmenu.MouseDown
        stokmenu.Capture = False
        Dim m As Message = Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
        Me.DefWndProc(m)
    End Sub

   
End Class
