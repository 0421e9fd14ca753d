''' <summary>
''' Builds a stock request slip: the two location combos `kim` and `nerden` are filled from
''' top-level LOKASYON rows, and a grid holds one stock item per row, with columns for ID, barcode,
''' name and quantity. A background worker loads stock names into `hstbls` and then fills the
''' autocomplete list held by `stok`. Editing a grid cell looks the stock up by ID, barcode or name
''' and fills the whole row. `Kaydet` saves the header and detail rows in one transactional list,
''' `bul` reloads a slip's details, and `_ID` tracks the current slip between them, with 0 meaning
''' unsaved. Most handlers run under `On Error Resume Next` and log the last error once at their
''' end.
''' </summary>
Public Class depodanistek
    Dim hstbl As New Hashtable
    ''' <summary>
    ''' Stock names keyed by stock ID, filled by the background worker and searched by value when
    ''' the name column is edited.
    ''' </summary>
    Dim hstbls As New Hashtable
    ''' <summary>
    ''' Never shown in this form; it only carries the autocomplete list that is copied onto the name
    ''' cell's editing textbox.
    ''' </summary>
    Dim stok As New TextBox
    ''' <summary>
    ''' Header ID of the slip loaded or last saved, used by save and delete; 0 means a new slip.
    ''' </summary>
    Public _ID As Integer = 0
    Public _ID2 As Integer = 0
    Private Sub WF_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim dal As New DAL
        ' Runs on the worker thread, so `hstbls` may still be empty while the user is already
        ' editing the grid.
        dal.STOK_ADALARI(hstbls)
    End Sub
    Private Sub WF_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted
        Dim dal As New DAL
        ' Runs only after DoWork has finished.
        dal.auto_Complate_text_hazirHastable_stok(stok)
    End Sub

    Private Sub depodanistek_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failing statement is skipped, not fatal; `Err` is checked once at the end, so only the
        ' last error is logged.
        On Error Resume Next
        Dim dal As New DAL
        Dim dillAyarla As New Language

        dillAyarla.dilSecimi(Me)
        Me.Top = 40
        Me.Height = genleDegiskenler.secren_h - 60

        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", kim)
        dal.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", nerden)
        ' The worker starts before the grid is usable; a name typed before it finishes is not
        ' found and clears column 0.
        WF.RunWorkerAsync()
        ' With exactly one `nerden` entry, saving, deleting and grid editing are all disabled.
        If nerden.Items.Count = 1 Then
            kayit.Enabled = False
            sil.Enabled = False
            grd.Enabled = False
        End If

        genleDegiskenler.grd_duzenle(grd)
        genleDegiskenler.grd_boy_ayarla(grd)

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub grd_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grd.CellEndEdit
        On Error Resume Next
        ' If the helper returns True, this handler stops here; the helper receives this handler's
        ' own address.
        If yeni_satirda_sonra_calistir(grd, sender, e, AddressOf grd_CellEndEdit) Then Exit Sub
        Dim degistir_text As String
        Dim sutun As Integer = e.ColumnIndex
        Dim satr As Integer = e.RowIndex

        ' Negative row indexes are ignored.
        If satr < 0 Then Exit Sub

        ' Column 0 is the stock ID, column 1 the barcode and column 2 the name; each path refills
        ' the whole row.
        If sutun = 0 Then
            ' The cell value is passed to an Integer parameter, so non-numeric text raises an
            ' error that is logged, and the row is left as it was.
            stok_getir_stk_kodu(grd.Rows(satr).Cells(0).Value, satr)
        ElseIf sutun = 1 Then
            stok_getir_barkod(grd.Rows(satr).Cells(1).Value, satr, 1)
        ElseIf sutun = 2 Then

            With grd

                If satr < 0 Then Exit Sub
                degistir_text = .Rows(satr).Cells(2).Value

                If degistir_text.ToString <> "" Then

                    ' The name is found by a linear scan of the values, then scanned again to get
                    ' its key. If two stock items share a name, which ID is taken depends on
                    ' Hashtable order.
                    If hstbls.ContainsValue(degistir_text) Then

                        Dim IDE As IDictionaryEnumerator = hstbls.GetEnumerator()

                        Dim item2 As Object
                        While IDE.MoveNext
                            item2 = IDE.Current
                            If item2.Value = degistir_text.ToString Then
                                .Rows(satr).Cells(0).Value = item2.key
                                stok_getir_stk_kodu(.Rows(satr).Cells(0).Value, satr)
                                Exit While
                            End If
                        End While

                    Else
                        ' An unknown name only blanks the stock ID; the barcode and quantity cells
                        ' keep their old values.
                        .Rows(satr).Cells(0).Value = ""
                    End If

                Else
                    .Refresh()
                End If
            End With
        End If

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "_grd_cellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Sub stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer, Optional adet As Double = 1)
        'hızlı ürün bulma ile ekle 
        On Error Resume Next
        Dim dal As New DAL
        Dim sql_str As String
        Dim dr As SqlClient.SqlDataReader
        ' Single quotes are doubled before the barcode goes into the literal; `12'3` becomes
        ' `'12''3'`.
        sql_str = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOKBARKOD.BARKOD  ='" & Replace(barkod, "'", "''") & "'"
        dr = dal.data_redaer(sql_str)

        If dr.HasRows Then

            ' Each reader row overwrites the same grid row, so if several rows match, the last one
            ' read stays.
            While dr.Read
                grd.Rows(satir).Cells(0).Value = dr("ID").ToString
                grd.Rows(satir).Cells(1).Value = dr("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = dr("ADI").ToString
                ' Quantity comes from `adet`; the cell-edit path always passes 1.
                grd.Rows(satir).Cells(3).Value = adet
            End While

        End If
        If dr IsNot Nothing Then dr.Close()

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Fills a row from a stock ID. Through the join, a stock item with several barcodes returns
    ''' several rows, and the last one read sets the barcode. A stock item with no barcode returns
    ''' nothing, and the row is not changed. The quantity is reset to 1 on every lookup, including
    ''' lookups by name.
    ''' </summary>
    Sub stok_getir_stk_kodu(ByVal stok_Id As Integer, ByVal satir As Integer)
        On Error Resume Next
        Dim dal As New DAL
        Dim sql_str As String
        Dim dr As SqlClient.SqlDataReader

        sql_str = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOK.ID =" & stok_Id
        dr = dal.data_redaer(sql_str)

        If dr.HasRows Then

            While dr.Read
                grd.Rows(satir).Cells(0).Value = dr("ID").ToString
                grd.Rows(satir).Cells(1).Value = dr("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = dr("ADI").ToString
                grd.Rows(satir).Cells(3).Value = 1
            End While

        End If
        If dr IsNot Nothing Then dr.Close()

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "stok_getir_stk_kod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub kayit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kayit.Click
        On Error Resume Next
        ' If no item is selected, the error icon is set and the handler exits; otherwise the icon
        ' is cleared. `nerden` is checked only after `kim` passes.
        If kim.SelectedIndex < 0 Then EP.SetError(kim, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez")) : Exit Sub : Else : EP.SetError(kim, "")
        If nerden.SelectedIndex < 0 Then EP.SetError(nerden, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez")) : Exit Sub : Else : EP.SetError(nerden, "")
        ' The count includes the grid's empty new-row line, so 1 means there are no items.
        If grd.Rows.Count = 1 Then Exit Sub
        Kaydet()

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "kayit.click" & Err.Description, "")
        End If
        Err.Clear()

    End Sub
    Private Sub Kaydet()
        On Error Resume Next
        Dim dal As New DAL
        Dim hsbaslik, hstDetay As Hashtable
        Dim myArrChil As New ArrayList
        hsbaslik = New Hashtable
        hstDetay = New Hashtable

        ' A loaded slip is written again as a new slip and the old one is then deleted, so its ID
        ' changes on every save.
        Dim eskiID As Integer = _ID
        _ID = 0

        myArrChil.Clear()

        ' The header always goes first in the list with ID 0, and the detail entries follow it.
        hsbaslik.Add("ID", _ID)
        hsbaslik.Add("TABLO", "ISTEKBASLIK")
        hsbaslik.Add("KIM", kim.SelectedValue)
        hsbaslik.Add("NERDEN", nerden.SelectedValue)
        hsbaslik.Add("TARIH", tarihi.Value)
        hsbaslik.Add("PERSONEL", genleDegiskenler.personel_ID)
        hsbaslik.Add("IS", "KAYIT")
        myArrChil.Add(hsbaslik)

        ' The last index is skipped because it is the empty new-row line; 3 items plus that line
        ' give indexes 0 to 2.
        For str As Integer = 0 To grd.Rows.Count - 2
            hstDetay = New Hashtable
            hstDetay.Add("ID", "")
            hstDetay.Add("TABLO", "ISTEKDETAY")
            ' The detail entries carry this fixed FISID text rather than a header ID.
            hstDetay.Add("FISID", "FOREGEN_KEY")
            hstDetay.Add("STOKID", grd.Rows(str).Cells(0).Value)
            hstDetay.Add("BARKOD", grd.Rows(str).Cells(1).Value)
            hstDetay.Add("MIKTAR", grd.Rows(str).Cells(3).Value)
            hstDetay.Add("IS", "KAYIT")
            myArrChil.Add(hstDetay)
        Next
        dal.row_Save_TRANS(myArrChil)
        ' A value of "E" in `dal.E` means the save failed; any other value is taken as the new
        ' header ID.
        If dal.E <> "E" Then
            _ID = dal.E
            ' The old header is removed only after the new slip saved. That delete is a separate
            ' call, outside the transaction.
            If eskiID <> 0 Then
                hstDetay = New Hashtable
                hstDetay.Add("ID", eskiID)
                dal.row_Save("ISTEKBASLIK", hstDetay, DAL.Tur.Sil)
            End If
        Else
            ' On failure the old ID is restored, so a retry still replaces the same slip.
            _ID = eskiID
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "cikis_kaydet" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub sil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sil.Click
        On Error Resume Next
        Dim dal As New DAL
        Dim hsbaslik, hstDetay As Hashtable
        Dim myArrChil As New ArrayList
        hstDetay = New Hashtable
        hsbaslik = New Hashtable

        ' Only a loaded or saved slip can be deleted.
        If _ID = 0 Then Exit Sub
        mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
        mesajBoxfrm.ShowDialog()
        If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then


            ' Only the header entry is sent for deletion.
            hstDetay.Add("ID", _ID)
            hstDetay.Add("TABLO", "ISTEKBASLIK")
            hstDetay.Add("IS", "SIL")
            myArrChil.Add(hstDetay)
            dal.row_Save_TRANS(myArrChil)

            If dal.E <> "E" Then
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

        End If

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "sil.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The rows are cleared and _ID is reset. The locations and the date are kept, so the next
    ''' save creates a new slip.
    ''' </summary>
    Private Sub yeni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles yeni.Click
        grd.Rows.Clear()
        _ID = 0
    End Sub

    Private Sub grd_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing

        On Error Resume Next
        ' Only the name column gets autocomplete; the key filter below is attached for every
        ' column and checks the column itself.
        If grd.CurrentCell.ColumnIndex = 2 AndAlso TypeOf e.Control Is TextBox Then

            With CType(e.Control, TextBox)
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = stok.AutoCompleteCustomSource
            End With
        End If

        AddHandler e.Control.KeyPress, AddressOf numeric_tus

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "grd.EditingControlShowing" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Public Sub numeric_tus(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        On Error Resume Next
        ' Filters only columns after the name, which in this grid means the quantity.
        If grd.CurrentCell.ColumnIndex > 2 Then
            ' A comma (44) is turned into a period, so "2,5" is typed as "2.5".
            If (Convert.ToInt16(e.KeyChar) = 44) Then
                e.KeyChar = "."
            End If
            ' Digits 48–57, backspace 8, period 46 and plus 43 pass; anything else is swallowed,
            ' so typing "a" (97) sets Handled to True.
            If ((Convert.ToInt16(e.KeyChar) < 48 OrElse Convert.ToInt16(e.KeyChar) > 57) AndAlso (Convert.ToInt16(e.KeyChar) <> 8 AndAlso Convert.ToInt16(e.KeyChar) <> 46) AndAlso (Convert.ToInt16(e.KeyChar)) <> 43) Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "numeric_tus" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Public Sub bul(ByVal gelen_ID As Integer)
        On Error Resume Next
        Dim dal As New DAL
        Dim strSQL As String = ""
        Dim dr As SqlClient.SqlDataReader
        Dim sayac As Integer
        ' Loads a slip's details into a cleared grid. Through the inner join, details whose STOKID
        ' has no STOK row are not shown.
        grd.Rows.Clear()
        strSQL = "SELECT ISTEKDETAY.FISID, ISTEKDETAY.STOKID, ISTEKDETAY.BARKOD, ISTEKDETAY.MIKTAR, STOK.ADI FROM " & _
                     " ISTEKDETAY INNER JOIN STOK ON ISTEKDETAY.STOKID = STOK.ID WHERE ISTEKDETAY.FISID =" & gelen_ID

        dr = dal.data_redaer(strSQL)
        sayac = 0
        If dr.HasRows Then

            Do While dr.Read

                ' The new row is placed before the new-row line, so index `sayac` addresses the
                ' row just added.
                grd.Rows.Add(1)
                grd.Rows(sayac).Cells(0).Value = dr("STOKID").ToString
                grd.Rows(sayac).Cells(1).Value = dr("BARKOD").ToString
                grd.Rows(sayac).Cells(2).Value = dr("ADI").ToString
                grd.Rows(sayac).Cells(3).Value = genleDegiskenler._yuvarla(dr("MIKTAR").ToString)

                sayac = sayac + 1
            Loop
        End If
        ' _ID is set to the loaded slip even when it has no detail rows.
        _ID = gelen_ID
        If dr IsNot Nothing Then dr.Close()

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub deposefklistesi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles deposefklistekler.Click
        On Error Resume Next
        Using secFrm As New depoisteklistesiFRM
            secFrm.ShowDialog()
            ' An ID of 0 means nothing was picked; the form is left unchanged.
            If secFrm.ID = 0 Then Exit Sub
            ' The grid and `_ID` are loaded first, then the combos; the date is applied only if it
            ' parses.
            bul(secFrm.ID)
            kim.SelectedValue = secFrm.KIMID
            nerden.SelectedValue = secFrm.NERDENID
            If IsDate(secFrm.TARIH) Then
                tarihi.Value = secFrm.TARIH
            End If
        End Using

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "deposefklistesi_click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub kapat_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles kapat.Click
        On Error Resume Next
        ' More than the new-row line means items are in the grid, so closing asks for confirmation
        ' first.
        If grd.Rows.Count > 1 Then
            mesajBoxfrm.Mesaj_text = "kapatmakistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()
            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then Me.Close()
        Else
            Me.Close()
        End If

        If Err.Number <> 0 Then
            Dim hatasayfasi As New Errorr
            hatasayfasi.WriteLog(Name & "kapat.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub deposefkfisi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles depoistekfisi.MouseDown
        ' Releases the mouse capture and sends WM_NCLBUTTONDOWN (0xA1) with HTCAPTION (2), so
        ' dragging `depoistekfisi` moves the form like its title bar.
        depoistekfisi.Capture = False
        Dim m As Message = Message.Create(Handle, &HA1, New IntPtr(2), IntPtr.Zero)
        MyBase.DefWndProc(m)
    End Sub

End Class
