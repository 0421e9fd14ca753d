' Builds a picker form that shows one button per CARI row with GARSONMU = 1 and returns the
' clicked row's name and ID. On load, rows are queried and laid out in a grid whose column and row
' counts come from enBuyukOrtakBolen. Each button carries ADI as its text and ID in Tag. A click
' copies these into cri and cID and closes the form.
Imports System.ServiceModel
Imports Microsoft.VisualBasic.Devices

Public Class garsonSecFRM
    ''' <summary>
    ''' Set only by not_click, so it keeps its default if the form is closed without a click.
    ''' </summary>
    Public cID As Integer
    Public cri As String

    Private Sub garsonSecFRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DAL As New DAL
        Dim lng As New Language
        Me.Location = New System.Drawing.Point(80, 120)
        lng.dilSecimi(Me)
        garsonlari_listele()


    End Sub

    Private Sub garsonlari_listele()
        ' Errors don't stop the loop; the first one is logged at the end.
        On Error Resume Next
        Dim DAL As New DAL : Dim bsna As New bsn : Dim tb As DataTable
        tb = DAL.data_table("SELECT ID, ADI,RESIM FROM CARI WHERE (GARSONMU = 1)", "GARSONSEC")
        Dim say As Integer = tb.Rows.Count : ugrp.Visible = False
        ugrp.Controls.Clear() : ugrp.ColumnStyles.Clear() : ugrp.RowStyles.Clear()
        ugrp.Dock = DockStyle.Fill : ugrp.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        ' The returned text is split on "-": the first part sets the column count and the second
        ' the row count.
        Dim ora() As String = bsna.enBuyukOrtakBolen(say).Split("-"), scl As Integer = ora(0).ToString, scRw As Integer = ora(1).ToString
        ugrp.ColumnCount = scl : For i = 1 To scl : ugrp.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F)) : Next
        ugrp.RowCount = scRw : For i = 1 To scRw : ugrp.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F)) : Next
        Dim Ci As Integer = 0, Ri As Integer = -1
        Dim ren As New renk
        For i = 0 To tb.Rows.Count - 1
            Dim btn As New Button : With btn
                .FlatStyle = FlatStyle.Flat : .ForeColor = Color.White : .BackColor = Color.Red
                .FlatAppearance.MouseOverBackColor = Color.Black
                .FlatAppearance.MouseDownBackColor = Color.Black
                .Dock = DockStyle.Fill : .Visible = True
                .Font = New Font("Arial", 9, FontStyle.Bold) : .Text = tb.Rows(i).Item(1) : .Tag = tb.Rows(i).Item(0)
                If tb.Rows(i).Item(2).ToString.Trim <> "" Then
                    If My.Computer.FileSystem.FileExists(tb.Rows(i).Item(2).ToString.Trim) Then
                        ' Copying into a new Bitmap lets the file be released once the Using block
                        ' disposes the loaded image.
                        Using img As Image = Image.FromFile(tb.Rows(i).Item(2).ToString)
                            .BackgroundImage = New Bitmap(img)
                        End Using
                        .BackgroundImageLayout = ImageLayout.Zoom
                        .TextAlign = ContentAlignment.BottomCenter
                    End If
                End If
                .Margin = New Padding(0, 0, 0, 0)
            End With
            ' Ri starts at -1, so the first row is 0; with scl = 3, i = 3 goes to column 0, row 1.
            If i Mod scl = 0 Then Ci = 0 : Ri += 1
            ugrp.Controls.Add(btn, Ci, Ri) : Ci += 1
            ' Removing before adding keeps a single Click subscription.
            RemoveHandler btn.Click, AddressOf not_click
            AddHandler btn.Click, AddressOf not_click
        Next
        ugrp.Visible = True

        If Err.Number <> 0 Then Dim lw As New Errorr : lw.WriteLog(Me.Name & "garsonlari_listele" & Err.Description, "")
        Err.Clear()
    End Sub
    Private Sub garsonSecFRM_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Frees the bitmap copies made when the buttons were built.
        For Each c As Control In ugrp.Controls
            If c.BackgroundImage IsNot Nothing Then c.BackgroundImage.Dispose() : c.BackgroundImage = Nothing
        Next
    End Sub
    Private Sub not_click(sender As Object, e As EventArgs)
        Dim btn As New Button : btn = sender
        cri = btn.Text : cID = btn.Tag : Me.Close()
    End Sub
End Class
