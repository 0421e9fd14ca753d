<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rezervasyonFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rezervasyonFrm))
        Me.tw = New System.Windows.Forms.TreeView()
        Me.sagicalt = New System.Windows.Forms.TableLayoutPanel()
        Me.yeni = New System.Windows.Forms.Button()
        Me.kaydet = New System.Windows.Forms.Button()
        Me.sagicust = New System.Windows.Forms.TableLayoutPanel()
        Me.DK = New System.Windows.Forms.NumericUpDown()
        Me.TRH = New System.Windows.Forms.DateTimePicker()
        Me.adi = New System.Windows.Forms.Label()
        Me.km = New System.Windows.Forms.TextBox()
        Me.telefon = New System.Windows.Forms.Label()
        Me.tlf = New System.Windows.Forms.TextBox()
        Me.tarih = New System.Windows.Forms.Label()
        Me.saat = New System.Windows.Forms.Label()
        Me.dakika = New System.Windows.Forms.Label()
        Me.saatx = New System.Windows.Forms.NumericUpDown()
        Me.cikarXX = New System.Windows.Forms.Button()
        Me.ekleXX = New System.Windows.Forms.Button()
        Me.lb1 = New System.Windows.Forms.ListBox()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.sagpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.buton = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rezervasyon = New System.Windows.Forms.Label()
        Me.kapat = New System.Windows.Forms.Label()
        Me.sagicalt.SuspendLayout()
        Me.sagicust.SuspendLayout()
        CType(Me.DK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.saatx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.anapanel.SuspendLayout()
        Me.sagpanel.SuspendLayout()
        Me.buton.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tw
        '
        Me.tw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tw.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tw.Location = New System.Drawing.Point(2, 44)
        Me.tw.Margin = New System.Windows.Forms.Padding(0)
        Me.tw.Name = "tw"
        Me.anapanel.SetRowSpan(Me.tw, 2)
        Me.tw.Size = New System.Drawing.Size(223, 557)
        Me.tw.TabIndex = 8
        Me.tw.TabStop = False
        '
        'sagicalt
        '
        Me.sagicalt.ColumnCount = 2
        Me.sagicalt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.sagicalt.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.sagicalt.Controls.Add(Me.yeni, 0, 0)
        Me.sagicalt.Controls.Add(Me.kaydet, 1, 0)
        Me.sagicalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sagicalt.Location = New System.Drawing.Point(0, 517)
        Me.sagicalt.Margin = New System.Windows.Forms.Padding(0)
        Me.sagicalt.Name = "sagicalt"
        Me.sagicalt.RowCount = 1
        Me.sagicalt.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagicalt.Size = New System.Drawing.Size(546, 40)
        Me.sagicalt.TabIndex = 29
        '
        'yeni
        '
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.Location = New System.Drawing.Point(0, 0)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(273, 40)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "Ekle"
        Me.yeni.UseVisualStyleBackColor = True
        '
        'kaydet
        '
        Me.kaydet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kaydet.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kaydet.Location = New System.Drawing.Point(273, 0)
        Me.kaydet.Margin = New System.Windows.Forms.Padding(0)
        Me.kaydet.Name = "kaydet"
        Me.kaydet.Size = New System.Drawing.Size(273, 40)
        Me.kaydet.TabIndex = 6
        Me.kaydet.Text = "Ekle"
        Me.kaydet.UseVisualStyleBackColor = True
        '
        'sagicust
        '
        Me.sagicust.ColumnCount = 2
        Me.sagicust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.sagicust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagicust.Controls.Add(Me.DK, 1, 4)
        Me.sagicust.Controls.Add(Me.TRH, 1, 2)
        Me.sagicust.Controls.Add(Me.adi, 0, 0)
        Me.sagicust.Controls.Add(Me.km, 1, 0)
        Me.sagicust.Controls.Add(Me.telefon, 0, 1)
        Me.sagicust.Controls.Add(Me.tlf, 1, 1)
        Me.sagicust.Controls.Add(Me.tarih, 0, 2)
        Me.sagicust.Controls.Add(Me.saat, 0, 3)
        Me.sagicust.Controls.Add(Me.dakika, 0, 4)
        Me.sagicust.Controls.Add(Me.saatx, 1, 3)
        Me.sagicust.Dock = System.Windows.Forms.DockStyle.Top
        Me.sagicust.Location = New System.Drawing.Point(0, 0)
        Me.sagicust.Margin = New System.Windows.Forms.Padding(0)
        Me.sagicust.Name = "sagicust"
        Me.sagicust.RowCount = 5
        Me.sagicust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.sagicust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.sagicust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.sagicust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.sagicust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.sagicust.Size = New System.Drawing.Size(546, 190)
        Me.sagicust.TabIndex = 0
        '
        'DK
        '
        Me.DK.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DK.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.DK.Location = New System.Drawing.Point(201, 153)
        Me.DK.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.DK.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.DK.Name = "DK"
        Me.DK.Size = New System.Drawing.Size(64, 35)
        Me.DK.TabIndex = 4
        '
        'TRH
        '
        Me.TRH.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TRH.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TRH.Location = New System.Drawing.Point(201, 77)
        Me.TRH.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.TRH.Name = "TRH"
        Me.TRH.Size = New System.Drawing.Size(163, 35)
        Me.TRH.TabIndex = 2
        Me.TRH.Tag = "EVLILIKTARIHI"
        '
        'adi
        '
        Me.adi.AutoSize = True
        Me.adi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adi.Image = CType(resources.GetObject("adi.Image"), System.Drawing.Image)
        Me.adi.Location = New System.Drawing.Point(0, 0)
        Me.adi.Margin = New System.Windows.Forms.Padding(0)
        Me.adi.Name = "adi"
        Me.adi.Size = New System.Drawing.Size(200, 38)
        Me.adi.TabIndex = 0
        Me.adi.Text = "ADI"
        Me.adi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'km
        '
        Me.km.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.km.Location = New System.Drawing.Point(201, 1)
        Me.km.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.km.MaxLength = 150
        Me.km.Name = "km"
        Me.km.Size = New System.Drawing.Size(345, 35)
        Me.km.TabIndex = 0
        '
        'telefon
        '
        Me.telefon.AutoSize = True
        Me.telefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.telefon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.telefon.Image = CType(resources.GetObject("telefon.Image"), System.Drawing.Image)
        Me.telefon.Location = New System.Drawing.Point(0, 38)
        Me.telefon.Margin = New System.Windows.Forms.Padding(0)
        Me.telefon.Name = "telefon"
        Me.telefon.Size = New System.Drawing.Size(200, 38)
        Me.telefon.TabIndex = 2
        Me.telefon.Text = "TELEFONU"
        Me.telefon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tlf
        '
        Me.tlf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlf.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tlf.Location = New System.Drawing.Point(201, 39)
        Me.tlf.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.tlf.MaxLength = 50
        Me.tlf.Name = "tlf"
        Me.tlf.Size = New System.Drawing.Size(345, 35)
        Me.tlf.TabIndex = 1
        '
        'tarih
        '
        Me.tarih.AutoSize = True
        Me.tarih.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tarih.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarih.Image = CType(resources.GetObject("tarih.Image"), System.Drawing.Image)
        Me.tarih.Location = New System.Drawing.Point(0, 76)
        Me.tarih.Margin = New System.Windows.Forms.Padding(0)
        Me.tarih.Name = "tarih"
        Me.tarih.Size = New System.Drawing.Size(200, 38)
        Me.tarih.TabIndex = 4
        Me.tarih.Text = "TARIH"
        Me.tarih.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'saat
        '
        Me.saat.AutoSize = True
        Me.saat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.saat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.saat.Image = CType(resources.GetObject("saat.Image"), System.Drawing.Image)
        Me.saat.Location = New System.Drawing.Point(0, 114)
        Me.saat.Margin = New System.Windows.Forms.Padding(0)
        Me.saat.Name = "saat"
        Me.saat.Size = New System.Drawing.Size(200, 38)
        Me.saat.TabIndex = 266
        Me.saat.Text = "SAAT"
        Me.saat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dakika
        '
        Me.dakika.AutoSize = True
        Me.dakika.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dakika.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.dakika.Image = CType(resources.GetObject("dakika.Image"), System.Drawing.Image)
        Me.dakika.Location = New System.Drawing.Point(0, 152)
        Me.dakika.Margin = New System.Windows.Forms.Padding(0)
        Me.dakika.Name = "dakika"
        Me.dakika.Size = New System.Drawing.Size(200, 38)
        Me.dakika.TabIndex = 268
        Me.dakika.Text = "DAKIKA"
        Me.dakika.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'saatx
        '
        Me.saatx.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.saatx.Location = New System.Drawing.Point(201, 115)
        Me.saatx.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.saatx.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.saatx.Name = "saatx"
        Me.saatx.Size = New System.Drawing.Size(64, 35)
        Me.saatx.TabIndex = 3
        '
        'cikarXX
        '
        Me.cikarXX.BackColor = System.Drawing.Color.White
        Me.cikarXX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cikarXX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cikarXX.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cikarXX.ForeColor = System.Drawing.Color.White
        Me.cikarXX.Image = CType(resources.GetObject("cikarXX.Image"), System.Drawing.Image)
        Me.cikarXX.Location = New System.Drawing.Point(3, 3)
        Me.cikarXX.Name = "cikarXX"
        Me.cikarXX.Size = New System.Drawing.Size(105, 63)
        Me.cikarXX.TabIndex = 15
        Me.cikarXX.TabStop = False
        Me.cikarXX.UseVisualStyleBackColor = False
        '
        'ekleXX
        '
        Me.ekleXX.BackColor = System.Drawing.Color.White
        Me.ekleXX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ekleXX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ekleXX.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ekleXX.ForeColor = System.Drawing.Color.White
        Me.ekleXX.Image = CType(resources.GetObject("ekleXX.Image"), System.Drawing.Image)
        Me.ekleXX.Location = New System.Drawing.Point(114, 3)
        Me.ekleXX.Name = "ekleXX"
        Me.ekleXX.Size = New System.Drawing.Size(106, 63)
        Me.ekleXX.TabIndex = 14
        Me.ekleXX.UseVisualStyleBackColor = False
        '
        'lb1
        '
        Me.lb1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lb1.FormattingEnabled = True
        Me.lb1.ItemHeight = 19
        Me.lb1.Location = New System.Drawing.Point(227, 115)
        Me.lb1.Margin = New System.Windows.Forms.Padding(0)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(223, 486)
        Me.lb1.TabIndex = 0
        Me.lb1.TabStop = False
        '
        'anapanel
        '
        Me.anapanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.anapanel.ColumnCount = 3
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.anapanel.Controls.Add(Me.sagpanel, 2, 1)
        Me.anapanel.Controls.Add(Me.lb1, 1, 2)
        Me.anapanel.Controls.Add(Me.tw, 0, 1)
        Me.anapanel.Controls.Add(Me.buton, 1, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.43781!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.56219!))
        Me.anapanel.Size = New System.Drawing.Size(1000, 603)
        Me.anapanel.TabIndex = 25
        '
        'sagpanel
        '
        Me.sagpanel.ColumnCount = 1
        Me.sagpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagpanel.Controls.Add(Me.sagicalt, 0, 1)
        Me.sagpanel.Controls.Add(Me.sagicust, 0, 0)
        Me.sagpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sagpanel.Location = New System.Drawing.Point(452, 44)
        Me.sagpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.sagpanel.Name = "sagpanel"
        Me.sagpanel.RowCount = 2
        Me.anapanel.SetRowSpan(Me.sagpanel, 2)
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.sagpanel.Size = New System.Drawing.Size(546, 557)
        Me.sagpanel.TabIndex = 26
        '
        'buton
        '
        Me.buton.ColumnCount = 2
        Me.buton.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.buton.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.buton.Controls.Add(Me.ekleXX, 1, 0)
        Me.buton.Controls.Add(Me.cikarXX, 0, 0)
        Me.buton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buton.Location = New System.Drawing.Point(227, 44)
        Me.buton.Margin = New System.Windows.Forms.Padding(0)
        Me.buton.Name = "buton"
        Me.buton.RowCount = 1
        Me.buton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.buton.Size = New System.Drawing.Size(223, 69)
        Me.buton.TabIndex = 9
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.anapanel.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rezervasyon, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 2)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(996, 40)
        Me.TableLayoutPanel1.TabIndex = 27
        '
        'rezervasyon
        '
        Me.rezervasyon.AutoSize = True
        Me.rezervasyon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezervasyon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rezervasyon.Image = CType(resources.GetObject("rezervasyon.Image"), System.Drawing.Image)
        Me.rezervasyon.Location = New System.Drawing.Point(0, 0)
        Me.rezervasyon.Margin = New System.Windows.Forms.Padding(0)
        Me.rezervasyon.Name = "rezervasyon"
        Me.rezervasyon.Size = New System.Drawing.Size(796, 40)
        Me.rezervasyon.TabIndex = 0
        Me.rezervasyon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kapat
        '
        Me.kapat.AutoSize = True
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(796, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 1
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rezervasyonFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "rezervasyonFrm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.sagicalt.ResumeLayout(False)
        Me.sagicust.ResumeLayout(False)
        Me.sagicust.PerformLayout()
        CType(Me.DK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.saatx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.anapanel.ResumeLayout(False)
        Me.sagpanel.ResumeLayout(False)
        Me.buton.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tw As System.Windows.Forms.TreeView
    Friend WithEvents kaydet As System.Windows.Forms.Button
    Friend WithEvents cikarXX As System.Windows.Forms.Button
    Friend WithEvents ekleXX As System.Windows.Forms.Button
    Friend WithEvents lb1 As System.Windows.Forms.ListBox
    Friend WithEvents sagicust As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents adi As System.Windows.Forms.Label
    Friend WithEvents km As System.Windows.Forms.TextBox
    Friend WithEvents telefon As System.Windows.Forms.Label
    Friend WithEvents tlf As System.Windows.Forms.TextBox
    Friend WithEvents tarih As System.Windows.Forms.Label
    Friend WithEvents DK As System.Windows.Forms.NumericUpDown
    Friend WithEvents TRH As System.Windows.Forms.DateTimePicker
    Friend WithEvents saat As System.Windows.Forms.Label
    Friend WithEvents dakika As System.Windows.Forms.Label
    Friend WithEvents saatx As System.Windows.Forms.NumericUpDown
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents sagicalt As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sagpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents buton As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rezervasyon As System.Windows.Forms.Label
    Friend WithEvents kapat As System.Windows.Forms.Label
End Class
