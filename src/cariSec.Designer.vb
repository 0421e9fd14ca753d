<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cariSec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cariSec))
        Me.sec = New System.Windows.Forms.Button()
        Me.anaPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.cari_Adi = New System.Windows.Forms.TextBox()
        Me.listePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lEvlilikTarihi = New System.Windows.Forms.Label()
        Me.lLimit = New System.Windows.Forms.Label()
        Me.lBakiye = New System.Windows.Forms.Label()
        Me.lIndirim = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lDogumTarihi = New System.Windows.Forms.Label()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.resim = New System.Windows.Forms.PictureBox()
        Me.belgecarisecimi = New System.Windows.Forms.Label()
        Me.anaPanel.SuspendLayout()
        Me.listePanel.SuspendLayout()
        CType(Me.resim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(0, 400)
        Me.sec.Margin = New System.Windows.Forms.Padding(0)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(200, 75)
        Me.sec.TabIndex = 1
        Me.sec.Text = "Seç"
        Me.sec.UseVisualStyleBackColor = False
        '
        'anaPanel
        '
        Me.anaPanel.ColumnCount = 2
        Me.anaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anaPanel.Controls.Add(Me.cari_Adi, 0, 1)
        Me.anaPanel.Controls.Add(Me.listePanel, 0, 2)
        Me.anaPanel.Controls.Add(Me.sec, 0, 4)
        Me.anaPanel.Controls.Add(Me.vazgec, 1, 4)
        Me.anaPanel.Controls.Add(Me.resim, 0, 3)
        Me.anaPanel.Controls.Add(Me.belgecarisecimi, 0, 0)
        Me.anaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaPanel.Location = New System.Drawing.Point(0, 0)
        Me.anaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anaPanel.Name = "anaPanel"
        Me.anaPanel.RowCount = 5
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 142.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.anaPanel.Size = New System.Drawing.Size(400, 475)
        Me.anaPanel.TabIndex = 4
        Me.anaPanel.TabStop = True
        '
        'cari_Adi
        '
        Me.anaPanel.SetColumnSpan(Me.cari_Adi, 2)
        Me.cari_Adi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cari_Adi.Font = New System.Drawing.Font("Arial Narrow", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cari_Adi.Location = New System.Drawing.Point(0, 40)
        Me.cari_Adi.Margin = New System.Windows.Forms.Padding(0)
        Me.cari_Adi.Name = "cari_Adi"
        Me.cari_Adi.Size = New System.Drawing.Size(400, 41)
        Me.cari_Adi.TabIndex = 0
        '
        'listePanel
        '
        Me.listePanel.ColumnCount = 2
        Me.anaPanel.SetColumnSpan(Me.listePanel, 2)
        Me.listePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.listePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.listePanel.Controls.Add(Me.lEvlilikTarihi, 1, 1)
        Me.listePanel.Controls.Add(Me.lLimit, 1, 2)
        Me.listePanel.Controls.Add(Me.lBakiye, 1, 3)
        Me.listePanel.Controls.Add(Me.lIndirim, 1, 4)
        Me.listePanel.Controls.Add(Me.Label4, 0, 0)
        Me.listePanel.Controls.Add(Me.Label5, 0, 1)
        Me.listePanel.Controls.Add(Me.Label6, 0, 2)
        Me.listePanel.Controls.Add(Me.Label7, 0, 3)
        Me.listePanel.Controls.Add(Me.Label8, 0, 4)
        Me.listePanel.Controls.Add(Me.lDogumTarihi, 1, 0)
        Me.listePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listePanel.Location = New System.Drawing.Point(0, 182)
        Me.listePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.listePanel.Name = "listePanel"
        Me.listePanel.RowCount = 5
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.listePanel.Size = New System.Drawing.Size(400, 98)
        Me.listePanel.TabIndex = 3
        '
        'lEvlilikTarihi
        '
        Me.lEvlilikTarihi.BackColor = System.Drawing.Color.White
        Me.lEvlilikTarihi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lEvlilikTarihi.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lEvlilikTarihi.Location = New System.Drawing.Point(203, 19)
        Me.lEvlilikTarihi.Name = "lEvlilikTarihi"
        Me.lEvlilikTarihi.Size = New System.Drawing.Size(194, 19)
        Me.lEvlilikTarihi.TabIndex = 7
        Me.lEvlilikTarihi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lLimit
        '
        Me.lLimit.BackColor = System.Drawing.Color.White
        Me.lLimit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lLimit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lLimit.Location = New System.Drawing.Point(203, 38)
        Me.lLimit.Name = "lLimit"
        Me.lLimit.Size = New System.Drawing.Size(194, 19)
        Me.lLimit.TabIndex = 8
        Me.lLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lBakiye
        '
        Me.lBakiye.BackColor = System.Drawing.Color.White
        Me.lBakiye.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lBakiye.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lBakiye.Location = New System.Drawing.Point(203, 57)
        Me.lBakiye.Name = "lBakiye"
        Me.lBakiye.Size = New System.Drawing.Size(194, 19)
        Me.lBakiye.TabIndex = 9
        Me.lBakiye.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lIndirim
        '
        Me.lIndirim.BackColor = System.Drawing.Color.White
        Me.lIndirim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lIndirim.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lIndirim.Location = New System.Drawing.Point(203, 76)
        Me.lIndirim.Name = "lIndirim"
        Me.lIndirim.Size = New System.Drawing.Size(194, 22)
        Me.lIndirim.TabIndex = 10
        Me.lIndirim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 19)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Doğum Tarihi"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 19)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Evlilik Tarihi"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 19)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Limit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 19)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Bakiye"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 22)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "İndirim"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lDogumTarihi
        '
        Me.lDogumTarihi.BackColor = System.Drawing.Color.White
        Me.lDogumTarihi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lDogumTarihi.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lDogumTarihi.Location = New System.Drawing.Point(203, 0)
        Me.lDogumTarihi.Name = "lDogumTarihi"
        Me.lDogumTarihi.Size = New System.Drawing.Size(194, 19)
        Me.lDogumTarihi.TabIndex = 16
        Me.lDogumTarihi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Red
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(200, 400)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(200, 75)
        Me.vazgec.TabIndex = 2
        Me.vazgec.Text = "Vazgeç"
        Me.vazgec.UseVisualStyleBackColor = False
        '
        'resim
        '
        Me.resim.Location = New System.Drawing.Point(3, 283)
        Me.resim.Name = "resim"
        Me.resim.Size = New System.Drawing.Size(120, 114)
        Me.resim.TabIndex = 4
        Me.resim.TabStop = False
        '
        'belgecarisecimi
        '
        Me.anaPanel.SetColumnSpan(Me.belgecarisecimi, 2)
        Me.belgecarisecimi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.belgecarisecimi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.belgecarisecimi.Image = CType(resources.GetObject("belgecarisecimi.Image"), System.Drawing.Image)
        Me.belgecarisecimi.Location = New System.Drawing.Point(0, 0)
        Me.belgecarisecimi.Margin = New System.Windows.Forms.Padding(0)
        Me.belgecarisecimi.Name = "belgecarisecimi"
        Me.belgecarisecimi.Size = New System.Drawing.Size(400, 40)
        Me.belgecarisecimi.TabIndex = 5
        Me.belgecarisecimi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cariSec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.anaPanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "cariSec"
        Me.Opacity = 0.95R
        Me.Text = "Müşteri Seçimi"
        Me.anaPanel.ResumeLayout(False)
        Me.anaPanel.PerformLayout()
        Me.listePanel.ResumeLayout(False)
        CType(Me.resim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents anaPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cari_Adi As System.Windows.Forms.TextBox
    Friend WithEvents listePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lEvlilikTarihi As System.Windows.Forms.Label
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents lLimit As System.Windows.Forms.Label
    Friend WithEvents lBakiye As System.Windows.Forms.Label
    Friend WithEvents lIndirim As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lDogumTarihi As System.Windows.Forms.Label
    Friend WithEvents resim As System.Windows.Forms.PictureBox
    Friend WithEvents belgecarisecimi As System.Windows.Forms.Label

End Class
