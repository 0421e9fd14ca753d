' A cancel-reason picker form loads reasons from the IPTALSEBEPLARI table and lays them out as a
' grid of buttons that fills the ugrp panel. Each reason button appends its label to the nottext
' box, which can also be typed into through the keyboard attached on load. The sec button passes
' that text to satisEkrani._iptal_sebebi. Every close, by either button or the window, then runs
' program_kapat("osk").
Imports System.Windows.Forms

Public Class iptalsebebiFRM
    ''' <summary>
    ''' Closes without storing the text, so satisEkrani._iptal_sebebi keeps whatever value it had
    ''' before.
    ''' </summary>
    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles secme.Click
        Me.Close()
    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click
        ' The chosen text reaches the caller only through this shared member, which must be set
        ' before the form closes.
        satisEkrani._iptal_sebebi = nottext.Text
        Me.Close()
    End Sub

    Private Sub belgeNotu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        program_kapat("osk")
    End Sub

    Private Sub iptalsebebiFRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lng As New Language
        lng.dilSecimi(Me)

        ' The button grid is built before the keyboard is attached to nottext.
        Me.Location = New Point(80, 120)
        hazir_nolari_listele()
        klavye_yerlestir(nottext)
    End Sub


    Private Sub hazir_nolari_listele()
        ' Any failing step is skipped and the loop carries on; the first error is logged at the
        ' end through Err.Number.
        On Error Resume Next

        Dim DAL As New DAL
        Dim bsn As New bsn
        Dim sql As String
        Dim i, listesayisi, tabloKolon, tabloSatir As Integer
        Dim renkler As String()
        Dim renkcontrol As New renk
        Dim dt As DataTable
        sql = "SELECT ID,ADI FROM IPTALSEBEPLARI"
        dt = DAL.data_table(sql, "IPTALSEBEPLARI")
        listesayisi = dt.Rows.Count

        ugrp.Visible = False
        ugrp.Controls.Clear()
        ugrp.ColumnStyles.Clear()
        ugrp.RowStyles.Clear()
        ugrp.Dock = DockStyle.Fill
        ugrp.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' The result is split on "-" into a column count and a row count, which the next two lines
        ' turn into integers.
        renkler = Split(bsn.enBuyukOrtakBolen(listesayisi), "-")
        tabloKolon = renkler(0).ToString
        tabloSatir = renkler(1).ToString
        ugrp.ColumnCount = tabloKolon
        For i = 1 To tabloKolon
            ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Next i
        ugrp.RowCount = tabloSatir
        For i = 1 To tabloSatir
            ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Next i

        Dim cntrlkolon, cntrlsatir As Integer
        cntrlkolon = 0
        ' Starting at -1 lets the first item, where 0 Mod tabloKolon is 0, move to row 0; with 3
        ' columns, items 0 to 2 fill row 0 and item 3 wraps to row 1, column 0.
        cntrlsatir = -1
        Dim notbtn As Button

        For i = 0 To dt.Rows.Count - 1
            notbtn = New Button
            With notbtn
                .Dock = DockStyle.Fill
                .Visible = True
                .BackColor = Color.Red
                .FlatAppearance.MouseOverBackColor = Color.Black
                .FlatAppearance.MouseDownBackColor = Color.Black
                .ForeColor = secme.ForeColor
                .FlatStyle = FlatStyle.Flat
                .Font = New Drawing.Font("Arial", 12, FontStyle.Bold)
                .Text = dt.Rows(i).Item(1)
                ' The button shows the ADI column and carries the ID in its Tag.
                .Tag = dt.Rows(i).Item(0)
                .Margin = New Padding(0, 0, 0, 0)
            End With
            If i Mod tabloKolon = 0 Then
                cntrlkolon = 0
                cntrlsatir = cntrlsatir + 1
            End If
            ugrp.Controls.Add(notbtn, cntrlkolon, cntrlsatir)
            cntrlkolon = cntrlkolon + 1
            ' Removing before adding keeps exactly one click handler on each button.
            RemoveHandler notbtn.Click, AddressOf not_click
            AddHandler notbtn.Click, AddressOf not_click
        Next
        ugrp.Visible = True
        If Err.Number <> 0 Then
            Dim geri_bildirim As New Errorr
            geri_bildirim.WriteLog(Me.Name & "İPTALSEBEPLERİNİ_listele" & Err.Description, "")
        End If
        Err.Clear()
    End Sub

    Private Sub not_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim bpush As New Button
        bpush = sender
        ' Each click adds a space and then the reason, so two clicks give " A B" with a leading
        ' space.
        nottext.Text = nottext.Text & " " & bpush.Text
    End Sub

End Class
