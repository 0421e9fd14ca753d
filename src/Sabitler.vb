' Builds a settings form at load time from the column list of the SABITLER table. Each column gets
' a label and either a combo box filled from its foreign-key table or a text box sized from its
' maximum length, stacked down pnl. After the controls exist, the stored values are read into the
' form and a save button is wired. Saving checks the VERGINO field, then replaces the table's rows
' with the form's values and shows a result message. Both routines run under On Error Resume Next
' and log any error at their end.
Imports System.Windows.Forms

Public Class sabitler
    Private Sub olustur()
        On Error Resume Next
        Dim dal As New DAL

        ' Column metadata is left-joined to FKTABLE on the column name; ISNULL gives the fourth
        ' field as an empty string when no FKTABLE row matches, and that choice decides combo box
        ' versus text box.
        Dim sorgu As String = "SELECT INFORMATION_SCHEMA.COLUMNS.COLUMN_NAME, " & _
"INFORMATION_SCHEMA.COLUMNS.CHARACTER_MAXIMUM_LENGTH," & _
"INFORMATION_SCHEMA.COLUMNS.DATA_TYPE, " & _
"ISNULL(dbo.FKTABLE.FKTABLO, ''), " & _
"FKTABLE.FKALAN FROM INFORMATION_SCHEMA.COLUMNS " & _
"LEFT OUTER JOIN FKTABLE ON INFORMATION_SCHEMA.COLUMNS.COLUMN_NAME = dbo.FKTABLE.ANAALAN " & _
"WHERE (INFORMATION_SCHEMA.COLUMNS.TABLE_NAME = 'SABITLER')"

        Dim kolonadi, ka, kt, fktablo, fkalan As String
        Dim dr As SqlClient.SqlDataReader = dal.data_redaer(sorgu)
        ' y is the top of the next row; each row adds 31, which is the 30-pixel label height plus
        ' a 1-pixel gap.
        Dim y As Int32 = 10
        Dim lbl As Label
        While dr IsNot Nothing AndAlso dr.Read = True
            kolonadi = dr.Item(0).ToString
            ka = dr.Item(1).ToString
            kt = dr.Item(2).ToString
            fktablo = dr.Item(3).ToString
            fkalan = dr.Item(4).ToString

            lbl = New Label
            With lbl
                .Top = y
                .Left = 2
                .Width = 200
                .Height = 30
                .Image = Image.FromFile(genleDegiskenler.resim_yolu & "sabitler.png")
                .Font = New Drawing.Font("Arial", 10, FontStyle.Bold)
                .TextAlign = ContentAlignment.MiddleLeft
                .Text = kolonadi
                .Name = kolonadi
                pnl.Controls.Add(lbl)
            End With


            If fktablo <> "" Then

                Dim cmb As New ComboBox
                With cmb

                    .Top = y
                    .Left = 203
                    .Width = 100
                    .Text = ""
                    .Tag = kolonadi
                    .Font = New Drawing.Font("Arial", 14, FontStyle.Bold)
                    ' The suffix keeps the combo's name distinct from the label, which already
                    ' uses the bare column name.
                    .Name = kolonadi & "1"
                    .FlatStyle = FlatStyle.Popup
                    ' Width is 30 pixels per character, capped at 300: a length of 4 gives 120, a
                    ' length of 20 gives 600 and is cut to 300. A non-numeric length falls back to
                    ' 200.
                    If IsNumeric(ka) = True Then
                        cmb.Width = CInt(ka) * 30
                        If cmb.Width > 300 Then cmb.Width = 300
                    Else
                        cmb.Width = 200

                    End If
                    ' The combo is filled from the ID and ADI columns of the foreign-key table.
                    dal.combo_Doldur("SELECT ID,ADI FROM " & fktablo, cmb)
                    pnl.Controls.Add(cmb)
                End With

            Else

                Dim txt As New TextBox
                With txt
                    .Top = y
                    .Left = 203
                    .Width = 100
                    .Text = ""
                    .Tag = kolonadi
                    .Font = New Drawing.Font("Arial", 15, FontStyle.Bold)
                    ' Text boxes use 20 pixels per character, capped at 400, so a length of 10
                    ' gives 200. A non-numeric length leaves the width at 100 and no MaxLength.
                    If IsNumeric(ka) = True Then
                        .MaxLength = CInt(ka)
                        .Width = CInt(ka) * 20
                        If .Width > 400 Then txt.Width = 400

                    End If
                    pnl.Controls.Add(txt)
                    ' The ID column is hidden with its label, and subtracting 31 cancels the
                    ' increment below so the next row takes its place.
                    If .Tag = "ID" Then
                        .Enabled = False
                        lbl.Enabled = False
                        .Visible = False
                        lbl.Visible = False
                        y -= 31

                    End If
                End With
            End If
            y += 31
        End While
        If dr IsNot Nothing Then dr.Close()
        ' The rows are fixed heights: where they are taller than the form (Mono scales the settings
        ' window down), the form scrolls to the last of them.
        pnl.Dock = DockStyle.Top : pnl.Height = y
        Me.AutoScroll = True
        ' kaydet buton
        Dim kayit As New Button
        kayit.Height = 30
        ' The button is centred on the form's height as it is when this runs.
        kayit.Top = (Me.Height \ 2) - (kayit.Height \ 2)
        kayit.Left = 800
        kayit.Text = "K AY DET"
        kayit.Name = "kayit"
        kayit.FlatStyle = FlatStyle.System
        kayit.Height = 30
        kayit.Width = 100
        kayit.Font = New Drawing.Font("Arial", 12, FontStyle.Bold)
        pnl.Controls.Add(kayit)
        Dim hcont As New Hastable_Form
        ' Values are read only after every generated control has been added, so each one can
        ' receive its value.
        hcont.datadan_oku("SABITLER", Me)
        ' Only the first control tagged ID is blanked after loading, so the form holds no ID when
        ' save collects the values.
        For Each kontrol As Control In pnl.Controls
            If kontrol.Tag = "ID" Then
                kontrol.Text = ""
                Exit For
            End If
        Next
        ' Removing before adding keeps at most one click handler on the button.
        RemoveHandler kayit.Click, AddressOf kaydet_buton_Click
        AddHandler kayit.Click, AddressOf kaydet_buton_Click
        ' With Resume Next, only the error still held in Err at this point is logged.
        If Err.Number <> 0 Then
            Dim errorr As New Errorr
            errorr.WriteLog(Me.Name & "_olustur" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub kaydet_buton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim dal As New DAL
        Dim hcont As New Form_Hastable
        For Each kontrol As Control In pnl.Controls
            ' Only the control tagged VERGINO is checked; a failed check shows a message and
            ' returns before anything is written.
            If kontrol.Tag = "VERGINO" Then
                If FirmaVergiKontrol(kontrol.Text.Trim) = False Then
                    Using OtomatikMesaj
                        OtomatikMesaj.ekran_mesaji = "yanlisverginumarasi"
                        OtomatikMesaj.ShowDialog()
                    End Using
                    Exit Sub
                End If
            End If
        Next

        ' SABITLER keeps a single row: all rows are removed and the form's values are inserted as
        ' a new one, in one transaction.
        Dim sabit As Hashtable = hcont.doldur(Me)
        sabit.Add("TABLO", "SABITLER") : sabit.Add("IS", "KAYIT")
        dal.row_Save_TRANS(New ArrayList From {New Hashtable From {{"TABLO", "SABITLER"}, {"IS", "SIL"}}, sabit})
        ' dal.E equal to "E" is taken as failure; any other value counts as a successful save.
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

        If Err.Number <> 0 Then
            Dim errorr As New Errorr
            errorr.WriteLog(Me.Name & "_kaydet" & Err.Description, "")
        End If
        Err.Clear()
    End Sub


    ''' <summary>
    ''' olustur runs before dilSecimi, so the generated controls already exist when dilSecimi
    ''' receives the form.
    ''' </summary>
    Private Sub sabitler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dilgir As New Language
        olustur()
        dilgir.dilSecimi(Me)
    End Sub
End Class
