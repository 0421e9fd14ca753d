' Lets the user pick a video capture driver, shows its live preview inside picCapture through an
' avicap32 capture window, and on save takes one frame through the clipboard. The Load handler
' fills the driver list, the start button opens a preview for the selected index, and the save
' button copies the frame, closes the preview, writes a JPEG and sends an update statement whose
' table depends on kimacti. hHwnd and iDevice are shared between opening and closing, so closing
' acts on whatever window and device the last open set.
Imports System.Drawing.Imaging
Public Class webcam


    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Object) As Integer
    Declare Function SetWindowPos Lib "user32" Alias "SetWindowPos" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Declare Function DestroyWindow Lib "user32" Alias "DestroyWindow" (ByVal hndw As Integer) As Boolean
    Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Short, ByVal hWndParent As Integer, ByVal nID As Integer) As Integer
    Declare Function capGetDriverDescriptionA Lib "avicap32.dll" (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer, ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean
    ''' <summary>
    ''' Each capture message below is an offset from this base, for example driver connect is
    ''' &amp;H400 + 10.
    ''' </summary>
    Const WM_CAP = &H400S
    Const WM_CAP_DRIVER_CONNECT = WM_CAP + 10
    Const WM_CAP_DRIVER_DISCONNECT = WM_CAP + 11
    Const WM_CAP_EDIT_COPY = WM_CAP + 30
    Const WM_CAP_SET_PREVIEW = WM_CAP + 50
    Const WM_CAP_SET_PREVIEWRATE = WM_CAP + 52
    Const WM_CAP_SET_SCALE = WM_CAP + 53
    Const WS_CHILD = &H40000000
    Const WS_VISIBLE = &H10000000
    Const SWP_NOMOVE = &H2S
    Const SWP_NOSIZE = &H1S
    Const SWP_NOZORDER = &H4S
    Const HWND_BOTTOM = 1S
    ''' <summary>
    ''' resimadi goes into both the file name and the WHERE clause as the row ID. kimacti picks the
    ''' table ("S" or "C"), and any other value saves nothing. yol holds the last path written.
    ''' </summary>
    Public resimadi As String
    Public kimacti As String = ""
    Public yol As String
    Dim iDevice As Integer = 0
    ''' <summary>
    ''' Stays zero until a preview is opened and is not reset after the window is destroyed.
    ''' </summary>
    Dim hHwnd As Integer

    Private Sub webcam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing 'form kapandığında cihazı kapatalım ki tekrar açabilelim :)
        ClosePreviewWindow()
    End Sub

    Private Sub webcam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dilcagir As New Language
        dilcagir.dilSecimi(Me) 'form dil ayarına göre değişsin
        lstDevices.Items.Clear()
        LoadDeviceList()
        If lstDevices.Items.Count > 0 Then
            goruntual.Enabled = True
            lstDevices.SelectedIndex = 0
            goruntual.Enabled = True
        Else
            ' The placeholder entry keeps the list from looking empty, and disabling the start
            ' button stops it from being used as driver index 0.
            lstDevices.Items.Add("No Capture Device")
            goruntual.Enabled = False
        End If
        kayit.Enabled = False
        picCapture.SizeMode = PictureBoxSizeMode.StretchImage 'gelen görüntü resmin tamamı olsun.
    End Sub
    Private Sub LoadDeviceList()
        ' The buffers are pre-sized to 100 characters to match the lengths passed to
        ' capGetDriverDescriptionA, and they are reused on every pass.
        Dim strName As String = Space(100)
        Dim strVer As String = Space(100)
        Dim bReturn As Boolean
        Dim i As Integer = 0
        ' Driver indexes are probed from 0 upward until the first one that returns False, so a
        ' list position equals its driver index.
        Do
            bReturn = capGetDriverDescriptionA(i, strName, 100, strVer, 100)
            ' bReturn is true if a driver is available.
            If bReturn Then lstDevices.Items.Add(strName.Trim)
            i += 1
        Loop Until bReturn = False
    End Sub
    Private Sub OpenPreviewWindow()
        Dim iHeight As Integer
        Dim iWidth As Integer

        iHeight = picCapture.Height
        iWidth = picCapture.Width
        hHwnd = capCreateCaptureWindowA(iDevice, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, picCapture.Handle.ToInt32, 0)
        ' Only a successful driver connect counts as success. On failure the window is destroyed
        ' and save stays disabled.
        If SendMessage(hHwnd, WM_CAP_DRIVER_CONNECT, iDevice, 0) Then
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            ' The preview rate is the interval in milliseconds, so 66 gives about 15 frames a
            ' second.
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            ' SWP_NOMOVE and SWP_NOZORDER mean this call only resizes the capture window to
            ' picCapture's size and ignores the position and HWND_BOTTOM.
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, picCapture.Width, picCapture.Height, SWP_NOMOVE Or SWP_NOZORDER)
            kayit.Enabled = True
            goruntual.Enabled = False
        Else
            DestroyWindow(hHwnd)
            kayit.Enabled = False
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goruntual.Click
        ' This relies on LoadDeviceList adding drivers in index order.
        iDevice = lstDevices.SelectedIndex
        OpenPreviewWindow()
    End Sub
    Private Sub ClosePreviewWindow()
        ' The driver is disconnected before its window is destroyed.
        SendMessage(hHwnd, WM_CAP_DRIVER_DISCONNECT, iDevice, 0)
        DestroyWindow(hHwnd)
    End Sub

    ''' <summary>
    ''' Stops the preview and puts both buttons back in their pre-start state.
    ''' </summary>
    Private Sub Durdur()
        ClosePreviewWindow()
        kayit.Enabled = False
        goruntual.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kayit.Click
        Dim imgIMage As Image
        Dim result As System.Windows.Forms.IDataObject
        Dim DAL As New DAL
        ' The current frame is put on the clipboard and read back as a Bitmap. If no bitmap is
        ' present, nothing is saved, but the form still closes.
        SendMessage(hHwnd, WM_CAP_EDIT_COPY, 0, 0)
        result = Clipboard.GetDataObject()
        If result.GetDataPresent(GetType(Bitmap)) Then
            imgIMage = result.GetData(GetType(Bitmap))
            picCapture.Image = imgIMage
            ' The preview is closed after the copy so that the picture box shows the frozen frame.
            ClosePreviewWindow()
            kayit.Enabled = False
            goruntual.Enabled = True
            If kimacti = "S" Then
                ' The file name is the record ID followed by the current time with colons, slashes, spaces
                ' and dots removed, so 13:45:10 becomes 134510. Each snapshot therefore gets a new
                ' file unless two land in the same second.
                yol = genleDegiskenler.resim_yolu & "\Kart\" & resimadi.ToString & Now.ToString.Replace(":", "").Replace(" ", "").Replace(".", "").Replace("/", "") & ".JPG"
                ' Deleting first lets Save write a fresh file when a name repeats within the same
                ' second.
                If My.Computer.FileSystem.FileExists(yol) Then
                    My.Computer.FileSystem.DeleteFile(yol)
                End If
                imgIMage.Save(yol, ImageFormat.Jpeg)
                kart.TextBox1.Text = yol
                ' Single quotes in the path are doubled for the SQL literal. resimadi is inserted
                ' without quotes, so it must be numeric text.
                Dim kayit As String = "Update STOK SET [RESIM] ='" & yol.Replace("'", "''") & "' WHERE ID=" & resimadi
                DAL.kaydet_Satir(kayit)
            ElseIf kimacti = "C" Then
                ' This branch matches the "S" branch except that the update targets CARI.
                yol = genleDegiskenler.resim_yolu & "\Kart\" & resimadi.ToString & Now.ToString.Replace(":", "").Replace(" ", "").Replace(".", "").Replace("/", "") & ".JPG"
                If My.Computer.FileSystem.FileExists(yol) Then
                    My.Computer.FileSystem.DeleteFile(yol)
                End If
                imgIMage.Save(yol, ImageFormat.Jpeg)
                kart.TextBox1.Text = yol
                Dim kayit As String = "Update CARI SET [RESIM] ='" & yol.Replace("'", "''") & "' WHERE ID=" & resimadi
                DAL.kaydet_Satir(kayit)
            End If
        End If
        ' Close runs whether or not a frame was captured, and it raises FormClosing, which
        ' disconnects again.
        Close()
    End Sub

    Private Sub BtnKapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kapat.Click
        Close()
    End Sub

End Class
