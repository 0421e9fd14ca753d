<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class webcam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(webcam))
        Me.kayit = New System.Windows.Forms.Button()
        Me.goruntual = New System.Windows.Forms.Button()
        Me.lstDevices = New System.Windows.Forms.ListBox()
        Me.picCapture = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Button()
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.RoyalBlue
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kayit.Location = New System.Drawing.Point(134, 0)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(134, 40)
        Me.kayit.TabIndex = 9
        Me.kayit.Text = "Kaydet"
        Me.kayit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.kayit.UseVisualStyleBackColor = False
        '
        'goruntual
        '
        Me.goruntual.BackColor = System.Drawing.Color.RoyalBlue
        Me.goruntual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.goruntual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.goruntual.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.goruntual.ForeColor = System.Drawing.Color.White
        Me.goruntual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.goruntual.Location = New System.Drawing.Point(0, 0)
        Me.goruntual.Margin = New System.Windows.Forms.Padding(0)
        Me.goruntual.Name = "goruntual"
        Me.goruntual.Size = New System.Drawing.Size(134, 40)
        Me.goruntual.TabIndex = 8
        Me.goruntual.Text = "Görüntü Al"
        Me.goruntual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.goruntual.UseVisualStyleBackColor = False
        '
        'lstDevices
        '
        Me.lstDevices.BackColor = System.Drawing.Color.White
        Me.lstDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDevices.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lstDevices.ItemHeight = 19
        Me.lstDevices.Location = New System.Drawing.Point(0, 0)
        Me.lstDevices.Margin = New System.Windows.Forms.Padding(0)
        Me.lstDevices.Name = "lstDevices"
        Me.lstDevices.Size = New System.Drawing.Size(272, 125)
        Me.lstDevices.TabIndex = 7
        '
        'picCapture
        '
        Me.picCapture.BackgroundImage = CType(resources.GetObject("picCapture.BackgroundImage"), System.Drawing.Image)
        Me.picCapture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picCapture.ErrorImage = CType(resources.GetObject("picCapture.ErrorImage"), System.Drawing.Image)
        Me.picCapture.InitialImage = CType(resources.GetObject("picCapture.InitialImage"), System.Drawing.Image)
        Me.picCapture.Location = New System.Drawing.Point(278, 4)
        Me.picCapture.Margin = New System.Windows.Forms.Padding(6, 4, 0, 0)
        Me.picCapture.Name = "picCapture"
        Me.picCapture.Size = New System.Drawing.Size(120, 115)
        Me.picCapture.TabIndex = 6
        Me.picCapture.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 272.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 214.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lstDevices, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.picCapture, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 41)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(402, 125)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Controls.Add(Me.kapat, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.goruntual, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.kayit, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(402, 40)
        Me.TableLayoutPanel2.TabIndex = 12
        '
        'kapat
        '
        Me.kapat.BackColor = System.Drawing.Color.RoyalBlue
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kapat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.ForeColor = System.Drawing.Color.White
        Me.kapat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kapat.Location = New System.Drawing.Point(268, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(134, 40)
        Me.kapat.TabIndex = 10
        Me.kapat.Text = "Kapat"
        Me.kapat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.kapat.UseVisualStyleBackColor = False
        '
        'webcam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 166)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "webcam"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picCapture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents goruntual As System.Windows.Forms.Button
    Friend WithEvents lstDevices As System.Windows.Forms.ListBox
    Friend WithEvents picCapture As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Button
End Class
