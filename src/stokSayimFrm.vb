' Runs a stock-count screen: counted items go into grd by stock ID, barcode or name, and birlestir
' merges them by barcode, reads the quantity on hand at the chosen location and fills bgrd with
' the priced difference. kayit_Click sends one transaction list made of a header, bgrd's
' difference lines, grd's counted lines and an account entry. sil_Click deletes the saved details,
' and bul reloads a saved count. _ID links these steps: it is nonzero while a saved document is
' open, and it decides whether saving first deletes the old details. The DoWork handler fills the
' name table hstbls after load, and the completion handler hands stok to the DAL.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Mail
Public Class stokSayimFrm

    Dim hstbl As New Hashtable()
    ''' <summary>
    ''' Keys are used as stock IDs and values as stock names: grd_CellEndEdit matches a typed name
    ''' against the values and writes the key into the ID column.
    ''' </summary>
    Dim hstbls As New Hashtable()
    ''' <summary>
    ''' Its AutoCompleteCustomSource is copied onto the name-column editor in
    ''' grd_EditingControlShowing; the completion handler hands it to the DAL.
    ''' </summary>
    Dim stok As New TextBox
    ''' <summary>
    ''' Zero means no saved document is open. Otherwise it holds the document ID that bul loaded or
    ''' that the last save returned.
    ''' </summary>
    Public _ID As Integer = 0

    ''' <summary>
    ''' Started from the load handler; it fills hstbls, which the name lookup in grd_CellEndEdit
    ''' depends on.
    ''' </summary>
    Private Sub WF_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles WF.DoWork
        Dim VDAL As New DAL
        VDAL.STOK_ADALARI(hstbls)
    End Sub
    ''' <summary>
    ''' Runs after the DoWork handler has finished and passes stok to the DAL's autocomplete method.
    ''' </summary>
    Private Sub WF_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WF.RunWorkerCompleted
        Dim VDAL As New DAL
        VDAL.auto_Complate_text_hazirHastable_stok(stok)
    End Sub

    ''' <summary>
    ''' With Resume Next each step runs even if an earlier one fails. Err keeps the last error, so
    ''' at most one log line is written for the whole load.
    ''' </summary>
    Private Sub stokSayimFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Dim VDAL As New DAL
        Dim Vdil As New Language
        Vdil.dilSecimi(Me)
        Me.Top = 40
        Me.Height = genleDegiskenler.secren_h - 60
        ' Only locations whose USTID is 0 are offered. The selected value is later put into the
        ' saved header and into birlestir's stock query.
        VDAL.combo_Doldur("SELECT ID, ADI FROM LOKASYON WHERE USTID=0", lokasyonlar)
        WF.RunWorkerAsync()
        genleDegiskenler.grd_duzenle(grd)
        genleDegiskenler.grd_boy_ayarla(grd)
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_stokgirisload" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub grd_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit
        On Error Resume Next
        ' When the helper returns True, the handler leaves at once and nothing below runs for this
        ' edit.
        If yeni_satirda_sonra_calistir(grd, sender, e, AddressOf grd_CellEndEdit) Then Exit Sub
        Dim sutun As Integer = e.ColumnIndex
        Dim satir As Integer = e.RowIndex
        If satir >= 0 Then
            ' Column 0 looks the row up by stock ID, column 1 by barcode and column 2 by name. Any
            ' other column only falls through to the error check.
            If sutun = 0 Then
                stok_getir_stk_kodu(CInt(grd.Rows(satir).Cells(0).Value), satir)
            ElseIf sutun = 1 Then
                stok_getir_barkod(CStr(grd.Rows(satir).Cells(1).Value), satir)
            ElseIf sutun = 2 Then
                If satir < 0 Then
                    Exit Sub
                End If

                Dim adi As String = CStr(grd.Rows(satir).Cells(2).Value)

                If adi.ToString <> "" Then
                    ' If the name is typed as "Cola" and hstbls holds 17 → "Cola", then 17 goes
                    ' into column 0 and the row is refilled from stock 17. The first matching
                    ' entry the enumerator yields wins.
                    If hstbls.ContainsValue(adi) Then
                        Dim myenumerator As IDictionaryEnumerator = hstbls.GetEnumerator()
                        Dim deger As Object
                        While myenumerator.MoveNext()
                            deger = myenumerator.Current
                            If deger.Value = adi.ToString Then
                                grd.Rows(satir).Cells(0).Value = deger.key
                                stok_getir_stk_kodu(CInt(grd.Rows(satir).Cells(0).Value), satir)
                                Exit Sub
                            End If
                        End While
                        Exit Sub
                    Else
                        ' An unknown name clears the ID cell, but the name and the other cells
                        ' stay as typed.
                        grd.Rows(satir).Cells(0).Value = ""
                        Exit Sub
                    End If

                Else
                    grd.Refresh()
                End If

            End If
        End If

        If Err.Number <> 0 Then

            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_grd_CellEndEdit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' A TUTAR value that cannot be added raises an error that Resume Next skips, so that row adds
    ''' nothing to the total. Because of that, the total can look complete when it is not.
    ''' </summary>
    Sub TOPLAMAL()
        On Error Resume Next
        Dim ts As Double
        For Each row As System.Windows.Forms.DataGridViewRow In bgrd.Rows
            ts += row.Cells("TUTAR").Value
        Next
        ' Both kayit_Click and the CARIHESAP entry read this text as the amount to save.
        TOPLAM.Text = _yuvarla(ts.ToString)
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_TOPLAMAL" & Err.Description, "")
        End If
        Err.Clear()


    End Sub

    ''' <summary>
    ''' The optional arguments let birlestir write its merged count and the quantity on hand into
    ''' cells 3 and 4. A plain barcode edit gets 1 and 0.
    ''' </summary>
    Sub stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer, Optional ByVal adet As Double = 1, Optional ByVal eldeki_adet As Double = 0)
        On Error Resume Next
        Dim VDAL As New DAL
        Dim _SDR As SqlDataReader
        Dim sqlstr As String

        ' Quotes in the barcode are doubled so the value stays inside the SQL string literal.
        sqlstr = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOKBARKOD.BARKOD  ='" + Replace(barkod, "'", "''") + "'"
        _SDR = VDAL.data_redaer(sqlstr)
        ' With several matching rows, each read overwrites the same grid row, so the last one read
        ' stays. With no match, the row is left as it was.
        If _SDR.HasRows Then
            While _SDR.Read
                grd.Rows(satir).Cells(0).Value = _SDR.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = _SDR.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = _SDR.Item("ADI").ToString
                grd.Rows(satir).Cells(3).Value = adet
                grd.Rows(satir).Cells(4).Value = eldeki_adet

            End While
        End If


        If _SDR IsNot Nothing Then _SDR.Close()
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' It fills the row from a stock ID and always sets the quantity to 1. Cell 4 is not written
    ''' here.
    ''' </summary>
    Sub stok_getir_stk_kodu(ByVal stok_Id As Integer, ByVal satir As Integer)
        On Error Resume Next
        Dim VDAL As New DAL
        Dim _SDR As SqlDataReader
        Dim sqlstr As String
        ' The inner join means a stock with no STOKBARKOD row returns nothing and leaves the grid
        ' row untouched. A stock with several barcodes ends with the last barcode read.
        sqlstr = "SELECT STOK.ID,STOK.ADI,STOKBARKOD.BARKOD FROM STOK INNER JOIN STOKBARKOD ON STOK.ID = STOKBARKOD.STOKID WHERE STOK.ID =" + CStr(stok_Id)
        _SDR = VDAL.data_redaer(sqlstr)
        If _SDR.HasRows Then

            While _SDR.Read

                grd.Rows(satir).Cells(0).Value = _SDR.Item("ID").ToString
                grd.Rows(satir).Cells(1).Value = _SDR.Item("BARKOD").ToString
                grd.Rows(satir).Cells(2).Value = _SDR.Item("ADI").ToString
                grd.Rows(satir).Cells(3).Value = 1
            End While
        End If

        If _SDR IsNot Nothing Then _SDR.Close()
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_stok_getir_stk_kodu" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' The order matters: validation comes first, then deletion of the old details, then birlestir
    ''' rebuilds both grids and the total, and then a single transaction list is built and sent.
    ''' </summary>
    Private Sub kayit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        Dim VDAL As New DAL
        Dim CLNTR As New Collections.ArrayList
        Dim ht, htD, ht2 As New Hashtable
        If lokasyonlar.SelectedIndex < 0 Then
            Ep.SetError(lokasyonlar, dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez"))
            Exit Sub
        Else
            Ep.SetError(lokasyonlar, "")
        End If
        ' A grid with only one row counts as empty. Loops over the grids stop one row early for
        ' the same reason.
        If grd.Rows.Count = 1 Then
            Exit Sub
        End If
        ' When a saved document is open, its FISDETAY rows are deleted and _ID is reset. The
        ' header added below then goes out with ID 0.
        If _ID <> 0 Then
            htD.Add("FISID", _ID)
            VDAL.row_Save("FISDETAY", htD, DAL.Tur.Sil)
            _ID = 0
        End If
        CLNTR.Clear()
        ' This must run before the lists are built. It merges grd by barcode, refills bgrd and
        ' updates TOPLAM.Text.
        birlestir()
        ht.Add("ID", _ID)
        ht.Add("TABLO", "BASLIK")
        ht.Add("LOKASYONID", lokasyonlar.SelectedValue)
        ht.Add("MASAID", "0")
        ht.Add("MASALOKASYONID", "0")
        ht.Add("CARIID", _PESINSATISCARIKODU_)
        ht.Add("TARIH", tarihi.Value)
        ht.Add("INDIRIMTUTAR", "0")
        ht.Add("PERSONELID", personel_ID)
        ht.Add("TUTAR", TOPLAM.Text)
        ht.Add("NOTU", dil_Sec.MsgBox_Mesaj(Me, "stoksayim"))
        ht.Add("IS", "KAYIT")
        ' The header is the first entry. Each later entry puts the marker string FOREGEN_KEY in
        ' FISID instead of a real ID.
        CLNTR.Add(ht)

        ' One FISDETAY entry per difference row in bgrd. Cell 6 feeds both FIYAT and ASILFIYAT,
        ' and cell 7 carries the line amount.
        For i = 0 To bgrd.Rows.Count - 2
            Dim hts As New Hashtable
            hts.Add("ID", "")
            hts.Add("TABLO", "FISDETAY")
            hts.Add("FISID", "FOREGEN_KEY")
            hts.Add("STOKID", bgrd.Rows(i).Cells(0).Value)
            hts.Add("BARKOD", bgrd.Rows(i).Cells(1).Value)
            hts.Add("CARPAN", bgrd.Rows(i).Cells(3).Value)
            hts.Add("YON", "1")
            hts.Add("MIKTAR", bgrd.Rows(i).Cells(4).Value)
            hts.Add("FIYAT", bgrd.Rows(i).Cells(6).Value)
            hts.Add("TUTAR", bgrd.Rows(i).Cells(7).Value)
            hts.Add("KDV", bgrd.Rows(i).Cells(9).Value)
            hts.Add("INDIRIM", 0)
            hts.Add("PUAN", "0")
            hts.Add("DURUM", "1")
            hts.Add("DEPARTMANID", "1")
            hts.Add("ASILFIYAT", bgrd.Rows(i).Cells(6).Value)
            hts.Add("EKFIYATTOPLAMI", "0")
            hts.Add("PERSONELID", personel_ID)
            hts.Add("ISLEMTURU", 1)
            hts.Add("IS", "KAYIT")
            CLNTR.Add(hts)

        Next
        ' One STOKSAYIM entry per merged counted row, holding grd's quantity. bul reads these
        ' entries back.
        For i = 0 To grd.Rows.Count - 2
            Dim htstk As New Hashtable
            htstk.Add("ID", "")
            htstk.Add("TABLO", "STOKSAYIM")
            htstk.Add("FISID", "FOREGEN_KEY")
            htstk.Add("FISID2", 0)
            htstk.Add("STOKID", grd.Rows(i).Cells(0).Value)
            htstk.Add("BARKOD", grd.Rows(i).Cells(1).Value)
            htstk.Add("MIKTAR", grd.Rows(i).Cells(3).Value)
            htstk.Add("TIP", 1)
            htstk.Add("IS", "KAYIT")
            CLNTR.Add(htstk)
        Next
        ' The account entry carries the same total as the header, as ALACAK, with BORC at 0.
        ht2.Add("ID", 0)
        ht2.Add("TABLO", "CARIHESAP")
        ht2.Add("FISID", "FOREGEN_KEY")

        ht2.Add("CARIID", _PESINSATISCARIKODU_)
        ht2.Add("ODEMETIPI", "10")
        ht2.Add("PARABIRIMI", _ANAPARABIRIMI)
        ht2.Add("KUR", "1")
        ht2.Add("ALACAK", TOPLAM.Text.Trim)
        ht2.Add("BORC", "0")
        ht2.Add("TARIH", tarihi.Value)
        ht2.Add("KASANO", KASANO)
        ht2.Add("NOTU", "")
        ht2.Add("IS", "KAYIT")
        CLNTR.Add(ht2)
        VDAL.row_Save_TRANS(CLNTR)
        ' Any value other than "E" is taken as success and stored in _ID, so a later save deletes
        ' and replaces this document's details.
        If VDAL.E <> "E" Then

            _ID = VDAL.E
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using

        Else
            _ID = 0
            Using OtomatikMesaj

                OtomatikMesaj.ekran_mesaji = "hatakayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using

        End If


        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_kayit.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sil.Click

        On Error Resume Next
        Dim VDAL As New DAL
        Dim CLNTR As New Collections.ArrayList
        Dim ht As New Hashtable

        ' Nothing happens unless a saved document is open and the user confirms the dialog.
        If _ID <> 0 Then
            mesajBoxfrm.Mesaj_text = "silmekistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()
            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
                ' A single SIL entry is sent, keyed only by FISID on FISDETAY.
                ht.Add("FISID", _ID)
                ht.Add("TABLO", "FISDETAY")
                ht.Add("IS", "SIL")

                CLNTR.Add(ht)

                VDAL.row_Save_TRANS(CLNTR)
                CLNTR.Clear()

                If VDAL.E <> "E" Then

                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "silindi"
                        OtomatikMesaj.SES = False
                        OtomatikMesaj.ShowDialog()
                    End Using
                    ' The screen is cleared only after a successful delete. On failure the grids
                    ' and _ID stay as they were.
                    _ID = 0
                    TOPLAM.Text = "0.00"
                    grd.Rows.Clear()
                    bgrd.Rows.Clear()

                Else

                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "silinemedi"
                        OtomatikMesaj.ShowDialog()
                    End Using

                End If
            End If
        End If

        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_sil.click" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    ''' <summary>
    ''' _ID is reset, so the next save creates a new document; bgrd is left as it is.
    ''' </summary>
    Private Sub yeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yeni.Click
        TOPLAM.Text = "0.00"
        grd.Rows.Clear()
        _ID = 0
    End Sub

    Private Sub grd_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
        On Error Resume Next
        ' Only the name column gets autocomplete, and it uses the list carried by stok.
        If grd.CurrentCell.ColumnIndex = 2 Then
            If TypeOf e.Control Is TextBox Then
                Dim celltextBox As TextBox
                celltextBox = DirectCast(e.Control, TextBox)
                celltextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                celltextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
                celltextBox.AutoCompleteCustomSource = stok.AutoCompleteCustomSource
                celltextBox = Nothing

            End If

        End If
        ' The key filter is attached to every editing control. numeric_tus itself decides which
        ' columns to restrict.
        AddHandler e.Control.KeyPress, AddressOf numeric_tus

        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_grid_editingControlShowing" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Sub numeric_tus(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        ' Columns 0 to 2 accept any key. Later columns, such as the quantity, are filtered.
        If grd.CurrentCell.ColumnIndex > 2 Then
            ' A comma (44) is turned into a period (46) before the check, so either key enters a
            ' decimal separator.
            If Convert.ToInt16(e.KeyChar) = 44 Then
                e.KeyChar = Chr(46)
            End If
            Dim asciicode As Integer = Convert.ToInt16(e.KeyChar)
            ' Allowed keys are digits 48–57, backspace (8), the period (46) and plus (43).
            ' Everything else is dropped.
            If (asciicode >= 48 AndAlso asciicode <= 57) OrElse asciicode = 8 OrElse asciicode = 46 OrElse asciicode = 43 Then

                e.Handled = False
                ' Boolean variable named ‘Handled’ is a property of KeyPressEventArgs
                ' that lets us know if the key pressed was handled in the procedure or not
                ' Observe, this property is set to FALSE to indicate that is not handled inside this event itself
                'you can change this property to TRUE to see what happens if it gets evaluated as handled
            Else
                e.Handled = True
            End If
        End If

        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_numerik_tus" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' It rebuilds both grids from grd's current contents. Rows are first totalled per barcode,
    ''' then each barcode is looked up and written to the same row index in grd and bgrd.
    ''' </summary>
    Private Sub birlestir()
        On Error Resume Next
        Dim VDAL As New DAL
        Dim hst As New Hashtable
        Dim miktar As Double = 0
        Dim barkod As String = ""
        ' Quantities are summed per barcode. For example, rows A=2, B=1, A=3 become A=5 and B=1.
        For i = 0 To grd.Rows.Count - 2

            miktar = 0
            miktar = grd.Rows(i).Cells(3).Value
            barkod = grd.Rows(i).Cells(1).Value
            If Not hst.ContainsKey(barkod) Then

                hst.Add(barkod, miktar)
            Else
                ' The stored value is read back as text and converted when it is added to miktar.
                miktar += hst(barkod).ToString
                hst.Remove(barkod)
                hst.Add(barkod, miktar)
            End If
        Next
        ' Both grids are cleared and given one row per distinct barcode. The new rows follow the
        ' hashtable's order, not the order they were entered in.
        grd.Rows.Clear()

        grd.Rows.Add(hst.Count)
        bgrd.Rows.Clear()
        bgrd.Rows.Add(hst.Count)
        Dim i2 As Integer = 0
        Dim CARPAN As Double = 1
        Dim _SDR As SqlDataReader
        Dim Bulunan_Miktar As Double
        Dim sqlstr As String = ""

        Dim myenumerator As IDictionaryEnumerator = hst.GetEnumerator()
        Dim deger As Object
        While myenumerator.MoveNext()
            deger = myenumerator.Current
            ' These are reset for every barcode. A barcode with no stock row at the chosen location
            ' is treated as having 0 on hand and a multiplier of 1, so its whole counted quantity
            ' becomes the difference.
            Bulunan_Miktar = 0
            CARPAN = 1
            sqlstr = "SELECT ISNULL(BIRIM.CARPAN,1) AS CARPAN ," & _
                     "ISNULL(STOKMIKTAR.MIKTAR,0) AS MIKTAR FROM STOKBARKOD " & _
                     "LEFT OUTER JOIN BIRIM ON STOKBARKOD.BIRIMID = BIRIM.ID LEFT OUTER JOIN STOKMIKTAR " & _
                     "ON STOKBARKOD.BARKOD = STOKMIKTAR.BARKOD WHERE STOKBARKOD.BARKOD = '" & Replace(CStr(deger.key), "'", "''") & "' AND STOKMIKTAR.LOKASYON =" & lokasyonlar.SelectedValue

            ' With several matching rows, the last one read sets both values.
            _SDR = VDAL.data_redaer(sqlstr)
            If _SDR.HasRows Then
                While _SDR.Read
                    Bulunan_Miktar = _SDR.Item("MIKTAR").ToString
                    CARPAN = _SDR.Item("CARPAN").ToString
                End While
            End If
            ' The filter on STOKMIKTAR.LOKASYON means a barcode with no stock row at that location
            ' returns nothing. That case is covered by the defaults set above.
            _SDR.Close()
            stok_getir_barkod(deger.key, i2, deger.value, Bulunan_Miktar)
            ' The difference is counted minus on hand. For example, a count of 5 with 8 on hand
            ' gives -3, which b_stok_getir_barkod then prices.
            Bulunan_Miktar = deger.value - Bulunan_Miktar
            b_stok_getir_barkod(deger.key, i2, Bulunan_Miktar, CARPAN)
            i2 += 1
        End While

        TOPLAMAL()
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_birlestir" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' It fills one bgrd row from the barcode's stock data, using the given difference as quantity
    ''' (cell 4) and the given multiplier (cell 3).
    ''' </summary>
    Sub b_stok_getir_barkod(ByVal barkod As String, ByVal satir As Integer, ByVal b_miktar As Double, ByVal carpan As Double)
        On Error Resume Next
        Dim VDAL As New DAL
        Dim _SDR As SqlDataReader
        Dim sqlstr As String
        sqlstr = "SELECT STOK.ID,STOK.ADI,STOK.INDIRIM,DEPARTMAN.KDV,STOKBARKOD.BARKOD,STOKBARKOD.ALISFIYATI,BIRIM.ID AS BIRIM" + _
                 " FROM BIRIM INNER JOIN STOKBARKOD ON BIRIM.ID = STOKBARKOD.BIRIMID RIGHT OUTER JOIN" + _
                 " STOK ON STOKBARKOD.STOKID = STOK.ID LEFT OUTER JOIN" + _
                 " DEPARTMAN ON dbo.STOK.DEPARTMANID = dbo.DEPARTMAN.ID" + _
                 " WHERE STOKBARKOD.BARKOD ='" + Replace(barkod, "'", "''") + "'"

        _SDR = VDAL.data_redaer(sqlstr)
        If _SDR.HasRows Then
            While _SDR.Read
                bgrd.Rows(satir).Cells(0).Value = _SDR.Item("ID").ToString
                bgrd.Rows(satir).Cells(1).Value = _SDR.Item("BARKOD").ToString
                bgrd.Rows(satir).Cells(2).Value = _SDR.Item("ADI").ToString
                bgrd.Rows(satir).Cells(3).Value = carpan
                bgrd.Rows(satir).Cells(4).Value = b_miktar
                bgrd.Rows(satir).Cells(5).Value = _SDR.Item("ALISFIYATI").ToString
                bgrd.Rows(satir).Cells(6).Value = _SDR.Item("ALISFIYATI").ToString
                ' The line amount is purchase price times difference. For example, 2.5 × -3 gives
                ' -7.5, and TOPLAMAL sums these values.
                bgrd.Rows(satir).Cells(7).Value = CDbl(_SDR.Item("ALISFIYATI").ToString) * CDbl(b_miktar)
                ' Discount (cell 8) is always written as 0, and cell 5 repeats the purchase price
                ' held in cell 6.
                bgrd.Rows(satir).Cells(8).Value = 0
                bgrd.Rows(satir).Cells(9).Value = _SDR.Item("KDV").ToString
            End While
        End If
        If _SDR IsNot Nothing Then _SDR.Close()
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_b_stok_getir_barkod" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' It fills grd from the STOKSAYIM rows of one document. bgrd and TOPLAM keep their old values
    ''' until birlestir runs, and kayit_Click runs it before saving.
    ''' </summary>
    Sub bul(ByVal gelen_ID As Integer)
        On Error Resume Next
        Dim VDAL As New DAL
        Dim _SDR As SqlDataReader
        Dim sqlstr As String = ""
        grd.Rows.Clear()
        sqlstr = "SELECT STOKSAYIM.STOKID," + _
                 "STOKSAYIM.BARKOD," + _
                 "STOKSAYIM.MIKTAR," + _
                 "STOK.ADI FROM STOKSAYIM LEFT OUTER JOIN STOK ON STOKSAYIM.STOKID = STOK.ID" + _
                 " WHERE STOKSAYIM.FISID =" + CStr(gelen_ID)

        _SDR = VDAL.data_redaer(sqlstr)
        Dim i As Integer = 0
        If _SDR.HasRows Then
            While _SDR.Read
                ' A row is added for each record, so i always points at the row just added.
                grd.Rows.Add(1)
                grd.Rows(i).Cells(0).Value = _SDR.Item("STOKID").ToString
                grd.Rows(i).Cells(1).Value = _SDR.Item("BARKOD").ToString
                grd.Rows(i).Cells(2).Value = _SDR.Item("ADI").ToString
                grd.Rows(i).Cells(3).Value = _yuvarla(_SDR.Item("MIKTAR").ToString)
                i += 1
            End While
        End If
        ' _ID is set to the loaded document even when it has no rows.
        _ID = gelen_ID
        If _SDR IsNot Nothing Then _SDR.Close()
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    ''' <summary>
    ''' A chosen ID of 0 from the list form means nothing was picked, and the current screen is
    ''' kept.
    ''' </summary>
    Private Sub sayimlistesi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sayimlistesi.Click
        On Error Resume Next
        Using VfrmSTF As New stokSayimListesiFrm
            VfrmSTF.ShowDialog()
            If VfrmSTF.ID = 0 Then Exit Sub
            bul(VfrmSTF.ID)
            ' The location and date are restored after the rows are loaded. The date is set only
            ' when the list form's value parses as a date.
            lokasyonlar.SelectedValue = VfrmSTF.sayim_Lokasyon
            If IsDate(VfrmSTF.sayim_tarihi) Then
                tarihi.Value = VfrmSTF.sayim_tarihi
            End If
        End Using
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_sayimlistesi.click" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub hesapla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hesapla.Click
        birlestir()
    End Sub

    Private Sub kapat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        On Error Resume Next
        ' Confirmation is asked only when grd holds more than one row.
        If grd.Rows.Count > 1 Then
            mesajBoxfrm.Mesaj_text = "kapatmakistediginizdeneminmisiniz"
            mesajBoxfrm.ShowDialog()
            If mesajBoxfrm.DialogResult = Windows.Forms.DialogResult.OK Then
                Close()
            End If
        Else
            Close()
        End If
        If Err.Number <> 0 Then
            Dim Vserror As New Errorr
            Vserror.WriteLog(Me.Name & "_kapat" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub stoksayim_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles stoksayim.MouseDown
        ' Mouse capture is released, then a message built from the form's handle is passed to
        ' DefWndProc.
        stoksayim.Capture = False
        Dim m As Message = Message.Create(Handle, &HA1, New IntPtr(2), IntPtr.Zero)
        Me.DefWndProc(m)
    End Sub
End Class
