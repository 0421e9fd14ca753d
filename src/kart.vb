Imports System.Data.SqlClient
Imports System.Management
Imports System.IO
Public Class kart
    ''' <summary>
    ''' Caches the CARI ID→ADI pairs returned by auto_Complate_text for cra; cra_KeyDown searches it
    ''' for a typed name, and it is rebuilt after every save and delete.
    ''' </summary>
    Dim kartlar_hst As New Hashtable
    ''' <summary>
    ''' When non-zero at load time, the form opens with this record already loaded through Bul; 0
    ''' means an empty form.
    ''' </summary>
    Public gelenCari_Id As Integer = 0
    ''' <summary>
    ''' When True, closing the form opens arama on the current record.
    ''' </summary>
    Public paket_servistenmi As Boolean = False
    Private Sub kart_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If paket_servistenmi Then
            ' Both an empty ID and "0" count as no record, so arama is only opened for a record
            ' that was loaded or saved.
            If idisi.Text.Trim <> "" And idisi.Text.Trim <> "0" Then
                'arama yapılıp ID idisi textboxta olan adisyonu açsın
                arama.cari_ID = idisi.Text
                arama.Show()

            End If
        End If
    End Sub
    Private Sub cari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With Resume Next, each failing statement is skipped and execution falls through to the
        ' logging block at the end, which reports only the last error Err still holds.
        On Error Resume Next

        Dim DAL As New DAL
        Dim dil_sec As New Language
        dil_sec.dilSecimi(Me)
        Me.Top = 42
        ' Each panel's designed height is kept in its Tag so that carituru_DropDownClosed can
        ' restore a panel after collapsing it to height 0.
        p1.Tag = p1.Height
        p2.Tag = p2.Height
        p3.Tag = p3.Height
        p4.Tag = p4.Height


        DAL.combo_Doldur("SELECT ID,TURU AS ADI FROM CARITURU", carituru)


        DAL.combo_Doldur("SELECT ID,ADI FROM IL WHERE USTID=0 ORDER BY ADI", il)

        DAL.combo_Doldur("SELECT ID,ADI FROM LOKASYON WHERE USTID=0", lokasyon)


        ilce.Items.Clear()
        ' Must run after il is filled, since the district query is keyed on the province that the
        ' fill leaves selected.
        DAL.combo_Doldur("SELECT ID,ADI FROM IL WHERE USTID=" & il.SelectedValue.ToString & " ORDER BY ADI", ilce)
        ' Filled before Bul so the name lookup in cra_KeyDown works as soon as the form appears.
        kartlar_hst = DAL.auto_Complate_text("SELECT ID, ADI FROM CARI ", cra, False)
        If gelenCari_Id <> 0 Then
            Bul(gelenCari_Id)
        End If
        genleDegiskenler.klavye_yerlestir(cra)
        cra.Focus()
        cra.SelectionStart = cra.Text.Length()
Errorhandler:
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_load" & Err.Description, Nothing)
        End If
        Err.Clear()
    End Sub
    Private Sub ili_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles il.DropDownClosed
        Dim DAL As New DAL
        Try
            ' If il has no selection, SelectedValue.ToString throws and the catch leaves ilce
            ' empty instead of showing districts of the previous province.
            DAL.combo_Doldur("SELECT ID,ADI FROM IL WHERE USTID=" & il.SelectedValue.ToString & " ORDER BY ADI", ilce)


        Catch
            ilce.Items.Clear()
        End Try
    End Sub
    Private Sub yeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yeni.Click
        Dim BS As New bsn
        ' doldur_text resets the form's inputs; the values set next then overwrite that reset for
        ' these controls.
        BS.doldur_text(Me)
        NumericUpDown1.Value = 10000
        lokasyon.SelectedIndex = 0
        ' A blank form has no account movements yet, so the delete button is re-enabled with its
        ' normal caption, undoing Bul's "hareketvar" state.
        sil.Enabled = True
        sil.Text = genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "sil")
        cra.Focus()
    End Sub
    Private Sub kayit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kayit.Click
        On Error Resume Next
        Dim DAL As New DAL
        Dim hst_gonder As New Form_Hastable

        If cra.Text.Trim = "" Then
            EP.SetError(Me.cra, genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "bosgecilemez"))
            Exit Sub
        Else
            EP.SetError(Me.cra, "")
        End If
        ' The password rules apply only to type 2 with kullanicimi ticked; any other type is saved
        ' without a password check.
        If carituru.SelectedValue = 2 Then 'garson
            If kullanicimi.Checked = True Then
                If TextBox2.Text.Length < 4 Then
                    EP.SetError(Me.TextBox2, genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "sifreuyarisi"))
                    Exit Sub
                Else
                    EP.SetError(Me.TextBox2, "")
                    ' Excluding the form's own ID lets a record be saved again with its unchanged
                    ' password; Val gives 0 for an empty ID, so a new record is checked against
                    ' every row.
                    If DAL.varmi("SELECT SIFRESI FROM CARI WHERE (ID<> " & Val(idisi.Text) & ") AND (SIFRESI = '" & TextBox2.Text.Trim.Replace("'", "''") & "')", DAL.varmi_tip.deger_kontrol) = True Then
                        EP.SetError(Me.TextBox2, genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "sifrekullanilmis"))

                        Exit Sub
                    Else
                        EP.SetError(Me.TextBox2, "")
                    End If
                End If
            End If
        End If
        DAL.row_Save("CARI", hst_gonder.doldur(Me), DAL.Tur.Kaydet)
        ' DAL.E holds "E" on failure; any other value is taken as the saved record's ID and
        ' written to idisi.
        If DAL.E <> "E" Then
            idisi.Text = DAL.E
            ' Rebuilt so the name just saved can be found at once with Enter in cra.
            kartlar_hst = DAL.auto_Complate_text("SELECT ID, ADI FROM CARI ", cra, False)
            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End With
        Else
            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"

                OtomatikMesaj.ShowDialog()
            End With
        End If
Errorhandler:
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_kayit" & Err.Description, Nothing)
        End If
        Err.Clear()
    End Sub
    Sub Bul(ByVal ID_gelen As Integer)
        On Error Resume Next
        Dim DAL As New DAL
        idisi.Text = ID_gelen
        If idisi.Text <> "" Then
            Dim ht As New Hastable_Form
            ' Fills the form controls from the CARI row with this ID, which also sets il and
            ' carituru and so fires their handlers.
            ht.datadan_oku("CARI", idisi.Text, Me)


            ' Refilling the districts for the loaded province drops any district selection, so the
            ' stored ILCE is read back and selected again on the next line.
            DAL.combo_Doldur("SELECT ID,ADI FROM IL WHERE USTID=" & il.SelectedValue.ToString & " ORDER BY ADI", ilce)
            ilce.SelectedValue = DAL.Degerver("SELECT ILCE FROM CARI WHERE ID = " & idisi.Text.Trim)
        End If

        ' When the count check finds CARIHESAP rows for this account, delete is disabled and its
        ' caption explains why.
        If DAL.varmi("SELECT COUNT(CARIID) AS ADET FROM CARIHESAP WHERE CARIID =" & idisi.Text, DAL.varmi_tip.sayi_kontrol) = True Then
            sil.Enabled = False
            sil.Text = genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "hareketvar")
        Else
            sil.Enabled = True
            sil.Text = genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "sil")
        End If
        cra.Focus()

        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_bul" & Err.Description, Nothing)
        End If
        Err.Clear()

    End Sub
    Private Sub sil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sil.Click
        On Error Resume Next
        If idisi.Text = "" Then Exit Sub
        Dim DAL As New DAL
        Dim hst As New Hashtable

        ' Only the ID is sent, so the delete is keyed on the loaded record alone.
        hst.Add("ID", idisi.Text)
        DAL.row_Save("CARI", hst, DAL.Tur.Sil)
        If DAL.E <> "E" Then
            kartlar_hst = DAL.auto_Complate_text("SELECT ID, ADI FROM CARI ", cra, False)
            Dim yeni_hasta As New bsn
            ' After a successful delete the form is cleared so the removed record is no longer
            ' shown.
            yeni_hasta.doldur_text(Me)
            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silindi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End With
        Else
            With OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"

                OtomatikMesaj.ShowDialog()
            End With
        End If
Errorhandler:
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_sil" & Err.Description, Nothing)
        End If
        Err.Clear()
    End Sub
    Private Sub resim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resim.Click
        On Error Resume Next
        Dim open_file As New OpenFileDialog
        open_file.Title = "Open File Dialog"
        open_file.InitialDirectory = "C:\"
        open_file.Filter = "Jpeg File (*.jpg)|*.jpg"
        open_file.FilterIndex = 2
        open_file.RestoreDirectory = True
        Dim exc As DialogResult = open_file.ShowDialog()


        If exc = Windows.Forms.DialogResult.OK Then
            ' The chosen path only fills TextBox1; its TextChanged handler loads the preview.
            TextBox1.Text = open_file.FileName
        End If
        Err.Clear()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If TextBox1.Text.Trim = "" Then Exit Sub

        If File.Exists(TextBox1.Text) Then
            Dim eski As Image = resim.BackgroundImage
            ' Image.FromFile keeps the file locked until the image is disposed, so the picture is
            ' copied into a new Bitmap and the loaded image is released at End Using.
            Using img As Image = Image.FromFile(TextBox1.Text)
                resim.BackgroundImage = New Bitmap(img)
            End Using
            ' The old background is disposed only after the new one is assigned, so the button
            ' never points at a disposed image.
            If eski IsNot Nothing Then eski.Dispose()
            resim.BackgroundImageLayout = ImageLayout.Zoom
            resim.Refresh()
        End If

Errorhandler:
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Also wired to SelectedValueChanged, so the layout follows the type whenever Bul loads a
    ''' record, not only after the user picks one.
    ''' </summary>
    Private Sub carituru_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carituru.DropDownClosed, carituru.SelectedValueChanged
        On Error Resume Next
        Select Case carituru.SelectedValue.ToString
            ' The string value is compared with the integer cases through VB conversion; a value
            ' outside 1–4 changes no panel but the restacking below still runs.
            Case 1
                p1.Visible = True
                p1.Height = p1.Tag
                p2.Visible = False
                p2.Height = 0
                p3.Visible = True
                p3.Height = p3.Tag
                p4.Visible = False
                p4.Height = 0
                ' As wide as the photo's right edge: under Mono's font scaling that lies past the
                ' designed 930.
                Me.Width = resim.Right + Me.Width - Me.ClientSize.Width
                resim.Visible = True
                webcambtn.Visible = True

            Case 2
                p1.Visible = True
                p1.Height = p1.Tag
                p2.Visible = False
                p2.Height = 0
                p3.Visible = True
                p3.Height = p3.Tag
                p4.Visible = True
                p4.Height = p4.Tag
                ' Adding the frame width makes the client area end at the photo's right edge; for
                ' example, with resim.Right 950 and a window 16 pixels wider than its client area,
                ' Width becomes 966.
                Me.Width = resim.Right + Me.Width - Me.ClientSize.Width
                resim.Visible = True
                webcambtn.Visible = True
            Case 3
                p1.Visible = False
                p1.Height = 0
                p2.Visible = False
                p2.Height = 0
                p3.Visible = False
                p3.Height = 0
                p4.Visible = False
                p4.Height = 0
                ' Up to the photo's left edge, which Mono's font scaling moves past the designed 810.
                Me.Width = resim.Left + Me.Width - Me.ClientSize.Width
                resim.Visible = False
                webcambtn.Visible = False
            Case 4
                p1.Visible = True
                p1.Height = p1.Tag
                p2.Visible = True
                p2.Height = p2.Tag
                p3.Visible = False
                p3.Height = 0
                p4.Visible = False
                p4.Height = 0
                ' Cutting the client area at the photo's left edge hides the photo column entirely
                ' for types 3 and 4.
                Me.Width = resim.Left + Me.Width - Me.ClientSize.Width
                resim.Visible = False
                webcambtn.Visible = False
        End Select
        ' Panels are stacked in order under p0, so a collapsed panel of height 0 takes no space.
        p1.Top = p0.Top + p0.Height
        p2.Top = p1.Top + p1.Height
        p3.Top = p2.Top + p2.Height
        p4.Top = p3.Top + p3.Height
        ' For example, with p0 at Top 0 and Height 60 and panels of 100, 0, 80 and 0, Height is
        ' 287; with p5 Height 40 the footer is placed at Top 240.
        Me.Height = p0.Top + p0.Height + p1.Height + p2.Height + p3.Height + p4.Height + 47
        p5.Top = Me.Height - p5.Height - 7
        lokasyon.SelectedIndex = 0
Errorhandler:
        Err.Clear()
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        On Error Resume Next
        ' Backspace passes so the password can be edited.
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Then
            e.Handled = True
            Exit Sub
        End If

        ' Every code below 46 is swallowed, including space and other control keys.
        If Asc(e.KeyChar) < 46 Then
            e.Handled = True
            Exit Sub
        End If
        ' Typing c or C clears the whole password instead of entering the letter.
        If e.KeyChar = "c" Or e.KeyChar = "C" Then
            e.Handled = True
            TextBox2.Text = ""
            Exit Sub

        End If


        ' Anything that is not a digit 0–9 is rejected, so the password stays numeric.
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If

Errorhandler:
        Err.Clear()
    End Sub
    Private Sub webcambtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles webcambtn.Click
        On Error Resume Next
        ' The photo is named after the record ID, so a record must be loaded or saved first.
        If idisi.Text = "" Then Exit Sub
        Using kam1 As New webcam
            kam1.resimadi = idisi.Text

            kam1.kimacti = "C"
            kam1.ShowDialog()
            ' The path the camera form reports goes to TextBox1, which loads the new photo as the
            ' preview.
            TextBox1.Text = kam1.yol

        End Using
        Err.Clear()
    End Sub
    Private Sub kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Me.Close()
    End Sub

    Private Sub cra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cra.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' ContainsValue filters out unknown names first; the loop then finds the first entry
            ' whose trimmed name matches and passes its key as the ID to Bul.
            If kartlar_hst.ContainsValue(cra.Text.Trim) Then
                Dim MyEnumerator As IDictionaryEnumerator
                MyEnumerator = kartlar_hst.GetEnumerator()
                Dim iddeger As Object
                While MyEnumerator.MoveNext()
                    iddeger = MyEnumerator.Current
                    If iddeger.Value.ToString.Trim = cra.Text.Trim Then
                        Bul(iddeger.KEY)
                        Exit While
                    End If
                End While
            End If
        End If

Errorhandler:
        If Err.Number <> 0 Then
            Dim errr As New Errorr
            errr.WriteLog(Me.Name & "_stokadi_keydown" & Err.Description, Nothing)
        End If
        Err.Clear()
    End Sub
    Private Sub karttinitim_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles karttinitim.MouseDown
        Const WM_NCLBUTTONDOWN As Integer = &HA1
        Const HTCAPTION As Integer = 2

        ' Releasing the mouse capture and sending a non-client left-button-down on the caption
        ' area makes Windows move the form as if its title bar were being dragged.
        karttinitim.Capture = False
        Dim m As Message = Message.Create(Me.Handle, WM_NCLBUTTONDOWN, New IntPtr(HTCAPTION), IntPtr.Zero)
        Me.DefWndProc(m)
    End Sub
End Class
