''' <summary>
''' Lets the user build a note by typing, with an on-screen keyboard placed next to the text box, or
''' by clicking buttons built from the ADISYONNOTLARI table, each of which appends its name. Load
''' applies the language, positions the form, builds the buttons and then places the keyboard.
''' Confirming copies the text into satisEkrani.notText, while cancelling discards it. Every close,
''' by either path, calls program_kapat("osk").
''' </summary>
Public Class belgeNotuFRM

    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        Me.Close()
    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click
        satisEkrani.notText.Text = nottext.Text
        Me.Close()
    End Sub

    Private Sub belgeNotu_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        program_kapat("osk")
    End Sub

    Private Sub belgeNotu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lang As New Language
        lang.dilSecimi(Me)
        Me.Location = New Point(80, 120)
        hazir_nolari_listele()
        klavye_yerlestir(nottext)
    End Sub
    Private Sub hazir_nolari_listele()
        ' Failures do not stop the method; the last error is logged at the end through Err.Number.
        On Error Resume Next
        Dim renks As New renk
        Dim sql As String = "SELECT ID,ADI FROM ADISYONNOTLARI"
        Dim dal As New DAL
        Dim dt As DataTable = dal.data_table(sql, "ADISYONNOTLARI")
        Dim bsnesns As New bsn
        Dim kayitadet As Integer = dt.Rows.Count
        ugrp.Visible = False
        ugrp.Controls.Clear()
        ugrp.ColumnStyles.Clear()
        ugrp.RowStyles.Clear()
        ugrp.Dock = DockStyle.Fill
        ugrp.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' The result is split as "columns-rows", so the first part sets ColumnCount and the second
        ' sets RowCount.
        Dim rcnm As String = bsnesns.enBuyukOrtakBolen(kayitadet)
        Dim arr() As String = Split(rcnm, "-")
        Dim colcunt As Integer = CInt(arr(0).ToString)
        Dim rowcount As Integer = CInt(arr(1).ToString)
        ugrp.ColumnCount = colcunt
        For kol As Integer = 1 To colcunt
            ' Each row and column gets Percent 100, so the space is shared equally.
            ugrp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0))
        Next
        ugrp.RowCount = rowcount
        For row As Integer = 1 To rowcount
            ugrp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0))
        Next
        Dim sutunSIra As Integer = 0
        Dim satirsira As Integer = -1
        For sayac As Integer = 0 To dt.Rows.Count - 1
            Dim btn As New Button
            With btn
                .Dock = DockStyle.Fill
                .Visible = True
                .BackColor = Color.Red
                .FlatAppearance.MouseOverBackColor = Color.Black
                .FlatAppearance.MouseDownBackColor = Color.Black
                .ForeColor = vazgec.ForeColor
                .FlatStyle = Windows.Forms.FlatStyle.Flat
                .Font = New Font("Arial", 12, FontStyle.Bold)
                ' The button shows ADI, and Tag keeps the ID.
                .Text = dt.Rows(sayac).Item(1)
                .Tag = dt.Rows(sayac).Item(0)
                .Margin = New Padding(0, 0, 0, 0)
            End With
            ' This fills the grid row by row. With colcunt 3, items 0 to 5 land at rows
            ' 0,0,0,1,1,1 and columns 0,1,2,0,1,2. satirsira starts at -1 so the first item goes
            ' to row 0.
            If sayac Mod colcunt = 0 Then
                sutunSIra = 0
                satirsira = satirsira + 1
            End If
            ugrp.Controls.Add(btn, sutunSIra, satirsira)
            ' "=+" is a unary plus here, so this only adds one.
            sutunSIra = +sutunSIra + 1
            RemoveHandler btn.Click, AddressOf not_click
            AddHandler btn.Click, AddressOf not_click
        Next
        ugrp.Visible = True
        If Err.Number <> 0 Then
            Dim logerr As New Errorr
            logerr.WriteLog(Me.Name & "hazir_nolari_listele" & Err.Description, "")
        End If
        Err.Clear()
    End Sub
    Private Sub not_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btnnt As New Button
        btnnt = sender
        ' The leading space means the first note added to an empty box starts with a space.
        nottext.Text = nottext.Text & " " & btnnt.Text
    End Sub
End Class
