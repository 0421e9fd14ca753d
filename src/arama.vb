' Shows a delivery customer's details for the caller ID and hands that customer to the sales
' screen. The caller sets cari_ID before showing the form, because Load reads it to fill the
' labels from PAKETCARI and to remember the customer's table. The transfer button resolves that
' table, stores its id, location and name in genleDegiskenler, then opens satisEkrani with the
' customer selected and closes this form.
Imports System.Data.SqlClient
Public Class arama
    Public cari_ID As Integer
    ''' <summary>
    ''' Stays 0 when the customer row has no MASAID, which makes paketaktar_Click fall back to the
    ''' BOSPAKET value.
    ''' </summary>
    Dim masaId As Integer = 0

    Private Sub arama_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dal As New DAL

        Dim dilSec As New IXVERA.Language
        dilSec.dilSecimi(Me)

        Dim sqlcumle As String
        Dim rdr As SqlDataReader

        Dim dogumGunuMesaji As String = ""
        Dim mesajGosterimDogumGunu As Boolean
        Dim evlilikGunuMesaji As String = ""

        telefon.Text = genleDegiskenler.TELEFONU

        sqlcumle = "SELECT * FROM PAKETCARI WHERE ID =" & cari_ID
        rdr = dal.data_redaer(sqlcumle)
        If rdr.HasRows Then
            While rdr.Read
                ad.Text = rdr("ADI")
                adres.Text = rdr("ADRES")
                ililce.Text = rdr("ILCE") & " / " & rdr("IL")
                If Not IsDBNull(rdr("MASAID")) Then
                    masaId = rdr("MASAID")
                End If
                paketno.Text = rdr("MASAADI") & " / " & rdr("PERSONEL")

                ' A NULL or 0 in NERDE colours paketno red; any other value colours it green.
                If IsDBNull(rdr("NERDE")) Then
                    mesajGosterimDogumGunu = False
                Else
                    If rdr("NERDE") = 0 Then
                        mesajGosterimDogumGunu = False
                    Else
                        mesajGosterimDogumGunu = True
                    End If
                End If

                If bugun_yildonumu(rdr("DOGUMTARIHI")) Then
                    dogumGunuMesaji = genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "dogumgunu")
                Else
                    dogumGunuMesaji = ""
                End If

                If bugun_yildonumu(rdr("EVLILIKTARIHI")) Then
                    evlilikGunuMesaji = genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "evlilikgunu")
                Else
                    evlilikGunuMesaji = ""
                End If

                ' Each message is blank unless bugun_yildonumu holds for its date, so with neither
                ' date matching, the label shows only the four spaces.
                mesaj.Text = dogumGunuMesaji & "    " & evlilikGunuMesaji

                If Not mesajGosterimDogumGunu Then
                    paketno.ForeColor = Color.Red
                Else
                    paketno.ForeColor = Color.Green
                End If

            End While
        End If

    End Sub


    Private Sub paketaktar_Click(sender As Object, e As EventArgs) Handles paketaktar.Click
        Dim sqlcumle As String = ""

        Dim dal As New DAL
        Dim rdr As SqlDataReader

        If masaId = 0 Then
            masaId = dal.Degerver("SELECT * FROM BOSPAKET").ToString
        End If

        sqlcumle = "SELECT * FROM MASABILGISI WHERE ID =" & masaId
        rdr = dal.data_redaer(sqlcumle)
        If rdr.HasRows Then
            While rdr.Read

                ' These globals are set before satisEkrani opens, so it starts on this table.
                genleDegiskenler.Aktif_masaNo = rdr("ID")
                genleDegiskenler.MASALOKASYONID = rdr("MASALOKASONID")
                genleDegiskenler.Aktif_masaAdi = rdr("MASALOKASONADI") & " : " & rdr("ADI")
            End While
        End If

        satisEkrani.Show()
        ' The customer id rides in Tag and the name in Text.
        satisEkrani.musteri_Sec.Tag = cari_ID
        satisEkrani.musteri_Sec.Text = ad.Text
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub vazgec_Click(sender As Object, e As EventArgs) Handles vazgec.Click
        Me.Close()
    End Sub

    Private Sub telefon_MouseDown(sender As Object, e As MouseEventArgs) Handles telefon.MouseDown
        ' Releasing mouse capture and sending WM_NCLBUTTONDOWN (&HA1) with HTCAPTION (2) lets a
        ' drag on the phone label move the borderless form like a title bar.
        telefon.Capture = False
        Call DefWndProc(Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero))
    End Sub
End Class
