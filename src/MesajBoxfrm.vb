''' <summary>
''' A dialog that shows a message with OK and Cancel buttons, which set DialogResult to OK or
''' Cancel. On load, dil_Sec.dilSecimi is applied to the form, and the text stored through
''' Mesaj_text is passed through dil_Sec.MsgBox_Mesaj into the mesaj label, so Mesaj_text must be
''' set before the form loads. Setting sekli to uyari disposes the Cancel button and spreads OK over
''' two columns.
''' </summary>
Public Class mesajBoxfrm

    Dim msg As String
    Dim t As tip

    Enum tip
        soru
        uyari
    End Enum

    Public Property sekli() As tip
        Get
            Return t
        End Get

        Set(ByVal value As tip)
            t = value
            If t = tip.uyari Then
                cncbtn.Dispose()
                anapanel.SetColumnSpan(okbtn, 2)
            End If
        End Set
    End Property


    Public Property Mesaj_text As Object
        Get
            Return msg
        End Get
        Set(value As Object)
            msg = value

        End Set
    End Property


    Private Sub mesajBoxfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dil_Sec.dilSecimi(Me)
        mesaj.Text = dil_Sec.MsgBox_Mesaj(Me, msg)
    End Sub

    Private Sub cncBtn_Click(sender As Object, e As EventArgs) Handles cncbtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub okbtn_Click(sender As Object, e As EventArgs) Handles okbtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
