''' <summary>
''' Styles WinForms buttons. One method sets colours from HTML colour strings. The other paints a
''' button red or green from an occupied/free flag and applies a named `FlatStyle`.
''' </summary>
Public Class renk
    Public Sub butonRenklendir(ByRef buton As Button, ByVal bckColor As String, ByVal moColor As String)
        ' An empty string keeps the current `BackColor`. `ColorTranslator.FromHtml` accepts forms
        ' such as "#RRGGBB" or a colour name.
        If bckColor <> "" Then
            buton.BackColor = Drawing.ColorTranslator.FromHtml(bckColor)
        End If
        buton.ForeColor = Drawing.Color.White
        ' With no hover colour given, hovering and pressing both show black.
        If moColor <> "" Then
            buton.FlatAppearance.MouseOverBackColor = Drawing.ColorTranslator.FromHtml(moColor)
            buton.FlatAppearance.MouseDownBackColor = Drawing.ColorTranslator.FromHtml(moColor)
        Else
            buton.FlatAppearance.MouseOverBackColor = Drawing.Color.Black
            buton.FlatAppearance.MouseDownBackColor = Drawing.Color.Black
        End If

        If moColor <> "" Then
            buton.FlatAppearance.MouseOverBackColor = Drawing.ColorTranslator.FromHtml(moColor)
        End If
        ' The `FlatAppearance` colours only show on screen when `FlatStyle` is `Flat`.
        buton.FlatStyle = FlatStyle.Flat

    End Sub

    Public Sub dolu_bos(ByRef buton As Button, ByVal D1B0 As Integer, ByVal styl As String)
        ' Only the value 1 produces the red look. Any other value, including 0 or negative
        ' numbers, produces the green look.
        If D1B0 = 1 Then
            buton.BackColor = Drawing.Color.Red
            buton.ForeColor = Drawing.Color.White
            buton.FlatAppearance.BorderColor = Drawing.Color.DarkRed
            buton.FlatAppearance.MouseOverBackColor = Drawing.Color.Red
            buton.FlatAppearance.MouseDownBackColor = Drawing.Color.Black
        Else
            buton.BackColor = Drawing.Color.Green
            buton.ForeColor = Drawing.Color.White
            buton.FlatAppearance.BorderColor = Drawing.Color.DarkGreen
            buton.FlatAppearance.MouseOverBackColor = Drawing.Color.Red
            buton.FlatAppearance.MouseDownBackColor = Drawing.Color.Black
        End If

        ' The name must match one of the four cases exactly. Anything else, including an empty
        ' string, falls back to `Standard`.
        Select Case styl
            Case "Flat"
                buton.FlatStyle = FlatStyle.Flat
            Case "Popup"
                buton.FlatStyle = FlatStyle.Popup
            Case "Standard"
                buton.FlatStyle = FlatStyle.Standard
            Case "System"
                buton.FlatStyle = FlatStyle.System
            Case Else
                buton.FlatStyle = FlatStyle.Standard
        End Select

    End Sub


End Class
