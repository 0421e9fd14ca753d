Imports System.Data.SqlClient
Imports System.Collections.Hashtable


Public Class Hastable_Form
    ''' <summary>
    ''' Shared by every fill method. `dt.bul_hastable` receives it, and each `doldur_` method reads
    ''' it using the control's `Tag` as the key.
    ''' </summary>
    Dim hstbl As New Hashtable
    Dim dt As New DAL

    Public Sub datadan_oku(ByVal tablo As String, ByVal ID As String, ByVal frm As Form)
        ' Single quotes in `ID` are doubled so the value stays one SQL string literal; the table
        ' name is inserted as given.
        dt.bul_hastable("SELECT * FROM " & tablo & " WHERE ID='" & Replace(ID, "'", "''") & "'", hstbl)
        doldur(frm)
    End Sub

    Public Sub datadan_oku(ByVal tablo As String, ByVal frm As Form)
        dt.bul_hastable("SELECT * FROM " & tablo, hstbl)
        doldur(frm)
    End Sub

    ''' <summary>
    ''' Recurses into every container type listed, so fields nested in panels, tabs or split
    ''' containers are reached. `TableLayoutPanel`, `FlowLayoutPanel` and `TabPage` also derive from
    ''' `Panel`, and all of these branches recurse alike. Controls of any other type are left
    ''' untouched.
    ''' </summary>
    Private Function doldur(ByVal frm)
        For Each kontrol As Control In frm.Controls
            If TypeOf kontrol Is TextBox Then
                doldur_textbox(kontrol)
            ElseIf TypeOf kontrol Is ComboBox Then
                doldur_combo(kontrol)
            ElseIf TypeOf kontrol Is MaskedTextBox Then
                doldur_maskTex(kontrol)
            ElseIf TypeOf kontrol Is CheckBox Then
                doldur_checkBox(kontrol)
            ElseIf TypeOf kontrol Is DateTimePicker Then
                doldur_tarih(kontrol)
            ElseIf TypeOf kontrol Is NumericUpDown Then
                doldur_N_textbox(kontrol)

            ElseIf TypeOf kontrol Is TableLayoutPanel Then
                doldur(kontrol)
            ElseIf TypeOf kontrol Is GroupBox Then
                doldur(kontrol)
            ElseIf TypeOf kontrol Is Panel Then
                doldur(kontrol)
            ElseIf TypeOf kontrol Is FlowLayoutPanel Then
                doldur(kontrol)

            ElseIf TypeOf kontrol Is TabControl Then
                doldur(kontrol)
            ElseIf TypeOf kontrol Is TabPage Then
                doldur(kontrol)
            ElseIf TypeOf kontrol Is SplitContainer Then
                doldur(kontrol)
            End If
        Next
        Return hstbl
    End Function

    Private Sub doldur_textbox(ByRef gelen As TextBox)
        ' `Tag` is an `Object`; a `Tag` of `Nothing` compares equal to "" here, so untagged
        ' controls are skipped as well.
        If gelen.Tag <> "" Then
            ' Appending "" turns a missing key (`Nothing`) or a `DBNull` value into an empty
            ' string instead of an error.
            gelen.Text = hstbl(gelen.Tag) & ""
        End If
    End Sub

    Private Sub doldur_N_textbox(ByRef gelen As NumericUpDown)
        On Error Resume Next
        If gelen.Tag <> "" Then
            ' A non-numeric value becomes 0. The result is clamped to the control's range, so 150
            ' with Maximum 100 gives 100.
            Dim deger As Decimal = If(IsNumeric(hstbl(gelen.Tag)), CDec(hstbl(gelen.Tag)), 0D)
            gelen.Value = Math.Min(Math.Max(deger, gelen.Minimum), gelen.Maximum)
        End If
        Err.Clear()
    End Sub

    Private Sub doldur_combo(ByRef gelen As ComboBox)
        Try
            If gelen.Items.Count > 0 Then
                If gelen.Tag <> "" Then
                    ' The match is made against the items' `ValueMember`. Any exception is
                    ' discarded by the empty `Catch`.
                    gelen.SelectedValue = hstbl(gelen.Tag)
                End If
            Else
                If gelen.Tag <> "" Then
                    gelen.SelectedIndex = 0
                End If
            End If
        Catch

        End Try

    End Sub

    Private Sub doldur_maskTex(ByRef gelen As MaskedTextBox)
        On Error Resume Next
        If gelen.Tag <> "" Then
            gelen.Text = hstbl(gelen.Tag) & ""
        End If
        Err.Clear()
    End Sub

    Private Sub doldur_tarih(ByRef gelen As DateTimePicker)
        On Error Resume Next
        If gelen.Tag <> "" Then
            Dim deger As Object = hstbl(gelen.Tag)
            ' A date outside the picker's `MinDate`/`MaxDate` range is moved to the nearest limit.
            ' A non-date value shows today instead.
            If IsDate(deger) Then
                Dim tarih As Date = CDate(deger)
                If tarih < gelen.MinDate Then tarih = gelen.MinDate
                If tarih > gelen.MaxDate Then tarih = gelen.MaxDate
                gelen.Value = tarih
            Else
                gelen.Value = Date.Today
            End If
        End If
        Err.Clear()
    End Sub

    Private Sub doldur_checkBox(ByRef gelen As CheckBox)
        On Error Resume Next
        If gelen.Tag <> "" Then
            ' The stored value is converted to `Boolean` implicitly. If the conversion fails, the
            ' checkbox keeps its previous state.
            gelen.Checked = hstbl(gelen.Tag)
        End If
        Err.Clear()
    End Sub


End Class
