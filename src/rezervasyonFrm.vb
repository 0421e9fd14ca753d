' Lets the user pick one or more tables from the location tree, check them against existing
' bookings for the same day and hour, and save them as one reservation. Load fills the tree and,
' when rezervasy_NO is already set, lists that booking's tables through bull. Clicking a node
' stores the chosen table in the id, USTID, adiX and USTADI fields. cikarXX turns that selection
' into a "~"-separated list entry and then clears it. kaydet and bull work with those entries by
' field position, so the entry layout and the split indexes must change together.
Imports System.Data.SqlClient
Public Class rezervasyonFrm
    Dim id As Integer = 0, USTID As Integer = 0, adiX As String = "", USTADI As String = ""
    Public rezervasy_NO As Integer = 0
    Private Sub rezervasyon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim dilce As New Language
        Dim fnk As New bsn
        fnk.doldur_text(Me)
        dilce.dilSecimi(Me)
        Dim myntt As TreeNode = tw.Nodes.Add(dil_Sec.MsgBox_Mesaj(Me, "lokasyonlar"))
        RecursiveTreeAdd(myntt, 0)
        tw.ExpandAll()
        TRH.Value = Date.Now
        saatx.Value = Hour(Date.Now)
        ' Rounds up to the next multiple of five. Minute 37 gives 37 \ 5 = 7, plus one, times five
        ' = 40, and an exact 35 also moves on to 40.
        DK.Value = (Minute(Date.Now) \ 5 + 1) * 5
        If rezervasy_NO <> 0 Then bull()
        klavye_yerlestir(km)
        If Err.Number <> 0 Then
            Dim h As Errorr = New Errorr
            h.WriteLog(Me.Name & "_load" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Builds the subtree of locations whose USTID equals Catid, leaving out TIP 1 rows, and
    ''' re-reads the whole table on every call. Each node's Tag holds its parent's ID, and its
    ''' ToolTipText holds ID~ZEMINRENGI~MOUSERENGI~KISISAYISI~TIP.
    ''' </summary>
    Function RecursiveTreeAdd(ByRef ParentNode As TreeNode, ByRef Catid As Integer) As Integer
        Dim dal As New DAL, tablo As DataTable = New DataTable, Name As String = "", Nodeasd As TreeNode, ccid As Integer
        tablo = dal.data_table("SELECT ID,USTID,ADI,ZEMINRENGI,MOUSERENGI,KISISAYISI,TIP FROM LOKASYON WHERE TIP<>1  ORDER BY ID", "Tablo")
        For i As Integer = 0 To tablo.Rows.Count - 1
            If tablo.Rows(i).Item(1) = Catid Then
                Name = tablo.Rows(i).Item(2)
                Nodeasd = ParentNode.Nodes.Add(Name) : Nodeasd.Tag = Catid
                Nodeasd.ToolTipText = (tablo.Rows(i).Item(0) & "~" & tablo.Rows(i).Item(3) & "~" & tablo.Rows(i).Item(4) & "~" & tablo.Rows(i).Item(5) & "~" & tablo.Rows(i).Item(6))
                ' Catid is ByRef and shared down the recursion, so it is overwritten with the
                ' child's ID. The call returns its parent node's Tag, which is the ID this level
                ' was matching, and that restores Catid before the scan goes on. Example: while
                ' matching 0, row 5 sets Catid to 5, the call for node 5 returns its Tag 0, and
                ' Catid is 0 again.
                Catid = tablo.Rows(i).Item(0)
                ccid = RecursiveTreeAdd(Nodeasd, Catid)
                Catid = ccid
            End If
            ' Returns on the last row, and an empty table falls through to 0.
            If i = tablo.Rows.Count - 1 Then
                Return ParentNode.Tag
            End If
        Next
        Return 0
    End Function
    Private Sub tw_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tw.NodeMouseClick
        On Error Resume Next
        ' The "~0~~~~" tail keeps ayir long enough. The root node has no tooltip, so its id
        ' becomes Val("") = 0 and cikarXX will ignore it.
        Dim dal As New DAL, yazi As String = e.Node.ToolTipText & "~0~~~~", ayir As String() = Split(yazi, "~")
        Dim renkk As New renk
        id = Val(ayir(0).ToString.Trim)
        ' Tag is the parent location's ID, set in RecursiveTreeAdd.
        USTID = e.Node.Tag
        adiX = e.Node.Text
        USTADI = dal.Degerver("SELECT ADI FROM LOKASYON WHERE (ID = " & USTID & ")")
        Err.Clear()
    End Sub
    Private Sub cikarXX_Click(sender As Object, e As EventArgs) Handles cikarXX.Click
        On Error Resume Next
        If id <> 0 Then
            ' The long run of spaces pushes the hidden fields out of view. After splitting on "~",
            ' index 1 is the table ID, 2 its name, 3 the parent ID and 4 the parent name, which is
            ' the layout kaydet relies on.
            lb1.Items.Add(USTADI & "-->" & adiX & "                                                                                                                                                                                            ~" & id & "~" & adiX & "~" & USTID & "~" & USTADI)
            ' Clearing the selection means a second click adds nothing until another node is
            ' chosen.
            id = 0 : USTID = 0 : adiX = "" : USTADI = ""
        End If
        Err.Clear()
    End Sub

    Private Sub ekleXX_Click(sender As Object, e As EventArgs) Handles ekleXX.Click
        On Error Resume Next
        ' With nothing selected, SelectedIndex is -1 and RemoveAt raises an error, which On Error
        ' Resume Next skips.
        lb1.Items.RemoveAt(lb1.SelectedIndex)
        Err.Clear()
    End Sub

    Private Sub kaydet_Click(sender As Object, e As EventArgs) Handles kaydet.Click
        On Error Resume Next
        Dim dal As DAL = New DAL, yaz2 As String, C2() As String, replace As String, arrayList_2 As New ArrayList, gelen As Boolean = False
        ' Matches TARIH by calendar day only and ignores its time part.
        Dim ekx As String = "DATEPART(YEAR, TARIH)  =" & TRH.Value.Year & " AND DATEPART(MONTH, TARIH)  =" & TRH.Value.Month & " AND DATEPART(DAY, TARIH)  =" & TRH.Value.Day
        Dim eskiNo As Integer = rezervasy_NO
        arrayList_2.Clear()
        If km.Text.Trim = "" Or lb1.Items.Count = 0 Then Exit Sub
        ' In edit mode the booking's own rows are left out of the clash check below. The booking
        ' is saved under a fresh number and the old rows are deleted only after that save succeeds.
' Removing an item shifts the later indexes, so the scan restarts from the top after every clash.
' It ends once no remaining table clashes.
LOOPBACK:
        For i As Integer = 0 To lb1.Items.Count - 1
            lb1.SelectedIndex = i
            C2 = lb1.SelectedItem.ToString.Split("~")
            ' Only the hour is compared, so a booking at 19:10 clashes with one at 19:45 on the
            ' same table.
            yaz2 = "SELECT MASAID FROM REZERVASYON WHERE (MASAID=" & C2(1) & ") AND (" & ekx & ") AND (SAAT = '" & saatx.Value & "') AND (REZERVASYONNO <> " & eskiNo & ")"
            If dal.varmi(yaz2, DAL.varmi_tip.deger_kontrol) Then
                gelen = True
                lb1.Items.RemoveAt(i)
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "hata" : OtomatikMesaj.ShowDialog()
                End Using
                GoTo LOOPBACK
            End If
        Next
        ' The new number is the current maximum plus one, so 41 gives 42 and an empty table gives
        ' 1. The addition turns the string result back into a number.
        rezervasy_NO = (dal.Degerver("SELECT ISNULL(MAX(REZERVASYONNO), 0) AS RN  FROM  REZERVASYON").ToString + 1)
        For i As Integer = 0 To lb1.Items.Count - 1
            Dim ht As New Hashtable
            lb1.SelectedIndex = i
            C2 = lb1.SelectedItem.ToString.Split("~")
            ht.Add("ID", 0)
            ht.Add("TABLO", "REZERVASYON")
            ht.Add("REZERVASYONNO", rezervasy_NO)
            ht.Add("USTID", C2(3).ToString.Trim)
            ht.Add("MASAID", C2(1).ToString.Trim)
            ht.Add("ADI", C2(2).ToString.Trim)
            ht.Add("USTADI", C2(4).ToString.Trim)
            ht.Add("KISI", km.Text)
            ht.Add("TELEFON", tlf.Text)
            ht.Add("TARIH", TRH.Value)
            ht.Add("SAAT", saatx.Value)
            ht.Add("DAKIKA", DK.Value)
            ht.Add("IS", "KAYIT")
            arrayList_2.Add(ht)
        Next
        dal.row_Save_TRANS(arrayList_2)
        ' If every table was dropped as a clash, arrayList_2 is empty, so the old rows are kept
        ' and rezervasy_NO falls back to eskiNo. The same fallback happens when the save fails.
        If dal.E <> "E" And arrayList_2.Count > 0 Then
            If eskiNo <> 0 Then
                replace = "DELETE FROM REZERVASYON WHERE REZERVASYONNO=" & eskiNo
                dal.kaydet_Satir(replace)
            End If
        Else
            rezervasy_NO = eskiNo
        End If
        ' dal.E holding "E" is taken as failure of the last database call.
        If dal.E <> "E" Then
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
        ' Under On Error Resume Next, only the most recent error is still in Err to be logged.
        If Err.Number <> 0 Then
            Dim h As Errorr = New Errorr
            h.WriteLog(Me.Name & "_kayit" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub yeni_Click(sender As Object, e As EventArgs) Handles yeni.Click
        On Error Resume Next
        ' Setting rezervasy_NO to 0 makes the next save a new booking that deletes nothing. lb1
        ' keeps its entries.
        id = 0 : USTID = 0 : adiX = "" : USTADI = "" : rezervasy_NO = 0
        km.Text = "" : tlf.Text = ""
        TRH.Value = Date.Now : saatx.Value = Hour(Date.Now) : DK.Value = (Minute(Date.Now) \ 5 + 1) * 5
        Err.Clear()
    End Sub

    Private Sub bull()
        On Error Resume Next
        Dim dal As DAL = New DAL, yaz As String, chara As SqlDataReader
        ' Returns one row per table of the booking, and each row adds one list entry.
        yaz = "Select USTID,MASAID,ADI,KISI ,TELEFON,TARIH,SAAT,DAKIKA  FROM REZERVASYON WHERE REZERVASYONNO=" & rezervasy_NO
        chara = dal.data_redaer(yaz)
        If chara.HasRows Then
            Do While chara.Read
                ' The header fields are rewritten for each row, so the last row's values remain.
                ' kaydet writes the same values to every row of a booking.
                km.Text = chara("KISI").ToString
                tlf.Text = chara("TELEFON").ToString
                TRH.Value = chara("TARIH").ToString
                saatx.Value = chara("SAAT").ToString
                DK.Value = chara("DAKIKA").ToString
                ' id, USTID, adiX and USTADI end up holding the last row's table, as if it had
                ' been clicked in the tree.
                id = chara("MASAID").ToString
                USTID = chara("USTID").ToString
                adiX = chara("ADI").ToString
                USTADI = dal.Degerver("SELECT ADI FROM LOKASYON WHERE (ID = " & USTID & ")")
                lb1.Items.Add(USTADI & "-->" & adiX & "                                                                                                                                                        ~" & id & "~" & adiX & "~" & USTID & "~" & USTADI)
            Loop
        End If
        chara.Close()
        If Err.Number <> 0 Then
            Dim h As Errorr = New Errorr
            h.WriteLog(Me.Name & "_bul" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub kapat_Click_1(sender As Object, e As EventArgs) Handles kapat.Click
        Me.Close()
    End Sub
End Class
