' A form for picking a customer account by typing its name into an autocomplete box, which fills
' detail labels and a photo once the text matches a loaded name. On load, a Hashtable is built
' from accounts whose ID is not a CARIID in ODEMETIPLARI. The text-changed handler looks names up
' in it and sets cID. Typing the localized "new" entry opens the kart form and then reloads the
' table. The sec button closes the form with DialogResult.OK.
Option Explicit On
Imports System.IO
Public Class cariSec
    ''' <summary>
    ''' Keys are account IDs and values are their names, as cri_TextChanged reads them. The table is
    ''' rebuilt on load and again after a new account is created.
    ''' </summary>
    Dim hstbl As New Hashtable
    ''' <summary>
    ''' ID of the matched account, or 0 when the text matches no name.
    ''' </summary>
    Public cID As Integer
    Private Sub cariSec_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        genleDegiskenler.program_kapat("osk")
    End Sub
    Private Sub cariSec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dal As New DAL
        Dim dilDeg As New Language
        dilDeg.dilSecimi(Me)

        Me.Location = New Point(80, 120)
        hstbl = dal.auto_Complate_text("SELECT ID,ADI  FROM CARI WHERE ID NOT IN(SELECT CARIID FROM ODEMETIPLARI)", cari_Adi, True)
        cari_Adi.Focus()

        genleDegiskenler.klavye_yerlestir(cari_Adi)

    End Sub
    Private Sub vazgec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vazgec.Click
        Dim cb As New cariBilgileri
        cb.ID = genleDegiskenler._PESINSATISCARIKODU_

        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cari_Adi.TextChanged
        ' A failing step skips ahead instead of aborting, and any error is logged and cleared at
        ' the end of the handler.
        On Error Resume Next
        Dim dilDeg As New Language
        ' ContainsValue only tells whether the name exists, so the table is then walked to find
        ' its key. If names are duplicated, whichever one the Hashtable enumerates first wins.
        If hstbl.ContainsValue(cari_Adi.Text) = True Then
            Dim myEnumerator As IDictionaryEnumerator = hstbl.GetEnumerator()
            Dim s As Object
            While myEnumerator.MoveNext()
                s = myEnumerator.Current
                If s.Value = cari_Adi.Text Then
                    cID = s.key
                    Dim cb As New cariBilgileri
                    cb.ID = cID
                    lEvlilikTarihi.Text = genleDegiskenler.EVLILIKTARIHI

                    lDogumTarihi.Text = genleDegiskenler.DOGUMTARIHI

                    lIndirim.Text = genleDegiskenler.cari_INDIRIM

                    lLimit.Text = genleDegiskenler.cari_LIMIT

                    lBakiye.Text = genleDegiskenler.cari_BAKIYE

                    If genleDegiskenler.cari_resim.ToString.Trim <> "" Then
                        If System.IO.File.Exists(genleDegiskenler.cari_resim.ToString.Trim) Then
                            ' The old image is disposed only after the new one is assigned, so the
                            ' control never holds a disposed image.
                            Dim eskiResim As Image = resim.BackgroundImage
                            resim.BackgroundImage = System.Drawing.Image.FromFile(genleDegiskenler.cari_resim.ToString.Trim)
                            If eskiResim IsNot Nothing Then eskiResim.Dispose()
                            resim.BackgroundImageLayout = ImageLayout.Zoom
                            resim.Refresh()
                        Else
                            resim.BackgroundImage = Nothing
                            resim.Refresh()
                        End If
                    Else
                        resim.BackgroundImage = Nothing
                        resim.Refresh()
                    End If
                    Exit While
                End If
            End While
        ElseIf cari_Adi.Text = dilDeg.MsgBox_Mesaj(Me, "yeni") & "..." Then
            Using kartFormu As kart = My.Forms.kart
                My.Forms.kart.ShowDialog()
                Dim dal As New DAL
                ' The table is reloaded before the text is set, so the nested TextChanged raised
                ' by the next line can find the newly created name.
                hstbl = dal.auto_Complate_text("SELECT ID,ADI  FROM CARI WHERE ID NOT IN(SELECT CARIID FROM ODEMETIPLARI)", cari_Adi, True)
                cari_Adi.Text = My.Forms.kart.cra.Text.Trim
                cari_Adi.SelectionStart = cari_Adi.Text.Length
            End Using
        Else
            ' Partial or unknown text clears the selection and the labels.
            cID = 0
            lEvlilikTarihi.Text = ""
            lDogumTarihi.Text = ""
            lIndirim.Text = ""
            lLimit.Text = ""
            lBakiye.Text = ""
        End If
        ' Empty text also clears the photo; the labels were cleared above.
        If cari_Adi.Text = "" Then
            resim.BackgroundImage = Nothing
        End If
        If Err.Number <> 0 Then
            Dim hataLog As New Errorr
            hataLog.WriteLog(Me.Name & "cari_Adi.TextChanged" & Err.Description, "")
        End If
        Err.Clear()

    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lBakiye_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBakiye.TextChanged
        ' A leading minus marks a negative balance, so "-12,50" turns red while "0" or "15" turn
        ' green.
        If Mid(lBakiye.Text.Trim, 1, 1) = "-" Then
            lBakiye.ForeColor = Color.Red
        Else
            lBakiye.ForeColor = Color.Green
        End If
    End Sub
End Class
