' Collects values from a form's input controls into one Hashtable, keyed by each control's Tag.
' Container controls are walked recursively, so every nesting level adds to the same table, which
' doldur returns. Controls with an empty Tag are skipped, and most values are stored as strings.
Imports System.Collections
Imports System

Public Class Form_Hastable
    ''' <summary>
    ''' Shared by all recursive calls and never cleared, so calling doldur again on the same
    ''' instance re-adds existing Tags; Hashtable.Add throws on any repeated key.
    ''' </summary>
    Dim hstbl As Hashtable = New Hashtable()

    Public Function doldur(ByVal frm As Object) As Object
        Dim tmp As Control

        For Each tmp In frm.Controls
            If TypeOf tmp Is TextBox Then
                doldur_textbox(tmp)

            ElseIf TypeOf tmp Is ComboBox Then
                doldur_combo(tmp)
            ElseIf TypeOf tmp Is MaskedTextBox Then
                doldur_maskTex(tmp)
            ElseIf TypeOf tmp Is DateTimePicker Then
                doldur_tarih(tmp)
            ElseIf TypeOf tmp Is NumericUpDown Then
                doldur_N_textbox(tmp)
            ElseIf TypeOf tmp Is CheckBox Then
                doldur_checkBox(tmp)
            ElseIf TypeOf tmp Is TableLayoutPanel Then
                doldur(tmp)
            ElseIf TypeOf tmp Is GroupBox Then
                doldur(tmp)
            ElseIf TypeOf tmp Is Panel Then
                doldur(tmp)
            ElseIf TypeOf tmp Is FlowLayoutPanel Then
                doldur(tmp)
            ElseIf TypeOf tmp Is TabControl Then
                doldur(tmp)
            ElseIf TypeOf tmp Is TabPage Then
                doldur(tmp)
            ElseIf TypeOf tmp Is SplitContainer Then
                doldur(tmp)
            End If


        Next

        Return hstbl
    End Function

    Private Sub doldur_textbox(ByRef gelen As TextBox)
        ' A Tag of Nothing compares equal to an empty string here, so untagged controls are
        ' skipped too.
        If gelen.Tag <> "" Then
            hstbl.Add(gelen.Tag, gelen.Text)
        End If
    End Sub

    Private Sub doldur_N_textbox(ByRef gelen As NumericUpDown)
        If gelen.Tag <> "" Then
            ' Stored as the Decimal Value itself, not as text.
            hstbl.Add(gelen.Tag, gelen.Value)
        End If
    End Sub

    Private Sub doldur_combo(ByRef gelen As ComboBox)
        ' With no items or no selected value there is nothing to read, so "0" is stored
        ' without reading SelectedValue.
        If gelen.Items.Count > 0 AndAlso gelen.SelectedValue IsNot Nothing Then
            If gelen.Tag <> "" Then
                hstbl.Add(gelen.Tag, gelen.SelectedValue.ToString)
            End If

        Else
            If gelen.Tag <> "" Then
                hstbl.Add(gelen.Tag, "0")
            End If
        End If
    End Sub

    Private Sub doldur_maskTex(ByRef gelen As MaskedTextBox)
        If gelen.Tag <> "" Then
            hstbl.Add(gelen.Tag, gelen.Text)
        End If
    End Sub
    Private Sub doldur_tarih(ByRef gelen As DateTimePicker)
        If gelen.Tag <> "" Then
            ' The string follows the current culture's date and time format.
            hstbl.Add(gelen.Tag, gelen.Value.ToString)
        End If
    End Sub

    Private Sub doldur_checkBox(ByRef gelen As CheckBox)
        If gelen.Tag <> "" Then
            ' Stored as "True" or "False".
            hstbl.Add(gelen.Tag, gelen.Checked.ToString)
        End If
    End Sub

End Class
