<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kart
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kart))
        Me.p5 = New System.Windows.Forms.Panel()
        Me.buttonp = New System.Windows.Forms.TableLayoutPanel()
        Me.yeni = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.kayit = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ustidim = New System.Windows.Forms.TextBox()
        Me.carituru = New System.Windows.Forms.ComboBox()
        Me.ID = New System.Windows.Forms.Label()
        Me.adi = New System.Windows.Forms.Label()
        Me.cra = New System.Windows.Forms.TextBox()
        Me.idisi = New System.Windows.Forms.TextBox()
        Me.turu = New System.Windows.Forms.Label()
        Me.resim = New System.Windows.Forms.PictureBox()
        Me.p4 = New System.Windows.Forms.Panel()
        Me.lokasyon = New System.Windows.Forms.ComboBox()
        Me.kartlar = New System.Windows.Forms.CheckBox()
        Me.STOKLAR = New System.Windows.Forms.CheckBox()
        Me.kullanicimi = New System.Windows.Forms.CheckBox()
        Me.eskifistedegisiklik = New System.Windows.Forms.CheckBox()
        Me.hizliodeme = New System.Windows.Forms.CheckBox()
        Me.fiyatdegistirme = New System.Windows.Forms.CheckBox()
        Me.satiriptal = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.iptal = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.raporayar = New System.Windows.Forms.CheckBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.p3 = New System.Windows.Forms.Panel()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.musreikartno = New System.Windows.Forms.Label()
        Me.limitindirim = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.dogumtarihievlikitarihi = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.ADRES = New System.Windows.Forms.Label()
        Me.ililce = New System.Windows.Forms.Label()
        Me.verginodaire = New System.Windows.Forms.Label()
        Me.telefoncep = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.il = New System.Windows.Forms.ComboBox()
        Me.p2 = New System.Windows.Forms.Panel()
        Me.iban = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.subehesap = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.webcambtn = New System.Windows.Forms.Button()
        Me.p1 = New System.Windows.Forms.Panel()
        Me.ilce = New System.Windows.Forms.ComboBox()
        Me.p0 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.karttinitim = New System.Windows.Forms.Label()
        Me.p5.SuspendLayout()
        Me.buttonp.SuspendLayout()
        CType(Me.resim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p4.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p3.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p2.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p1.SuspendLayout()
        Me.p0.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'p5
        '
        Me.p5.Controls.Add(Me.buttonp)
        Me.p5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p5.Location = New System.Drawing.Point(1, 698)
        Me.p5.Margin = New System.Windows.Forms.Padding(0)
        Me.p5.Name = "p5"
        Me.p5.Size = New System.Drawing.Size(800, 40)
        Me.p5.TabIndex = 82
        '
        'buttonp
        '
        Me.buttonp.ColumnCount = 3
        Me.buttonp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 203.0!))
        Me.buttonp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.buttonp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.buttonp.Controls.Add(Me.yeni, 0, 0)
        Me.buttonp.Controls.Add(Me.sil, 1, 0)
        Me.buttonp.Controls.Add(Me.kayit, 2, 0)
        Me.buttonp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonp.Location = New System.Drawing.Point(0, 0)
        Me.buttonp.Margin = New System.Windows.Forms.Padding(0)
        Me.buttonp.Name = "buttonp"
        Me.buttonp.RowCount = 1
        Me.buttonp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.buttonp.Size = New System.Drawing.Size(800, 40)
        Me.buttonp.TabIndex = 34
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.Black
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.yeni.Location = New System.Drawing.Point(2, 0)
        Me.yeni.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(201, 40)
        Me.yeni.TabIndex = 30
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'sil
        '
        Me.sil.BackColor = System.Drawing.Color.Black
        Me.sil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ForeColor = System.Drawing.Color.White
        Me.sil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sil.Location = New System.Drawing.Point(205, 0)
        Me.sil.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(296, 40)
        Me.sil.TabIndex = 31
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.Black
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kayit.Location = New System.Drawing.Point(501, 0)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(299, 40)
        Me.kayit.TabIndex = 32
        Me.kayit.Text = "kaydet"
        Me.kayit.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(560, 68)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(96, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.Tag = "RESIM"
        Me.TextBox1.Visible = False
        '
        'ustidim
        '
        Me.ustidim.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ustidim.Location = New System.Drawing.Point(595, 41)
        Me.ustidim.Name = "ustidim"
        Me.ustidim.Size = New System.Drawing.Size(96, 21)
        Me.ustidim.TabIndex = 1
        Me.ustidim.TabStop = False
        Me.ustidim.Tag = "USTID"
        Me.ustidim.Visible = False
        '
        'carituru
        '
        Me.carituru.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.carituru.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.carituru.FormattingEnabled = True
        Me.carituru.Location = New System.Drawing.Point(207, 9)
        Me.carituru.Name = "carituru"
        Me.carituru.Size = New System.Drawing.Size(168, 35)
        Me.carituru.TabIndex = 33
        Me.carituru.TabStop = False
        Me.carituru.Tag = "TURU"
        '
        'ID
        '
        Me.ID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ID.Location = New System.Drawing.Point(458, 12)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(96, 24)
        Me.ID.TabIndex = 3
        Me.ID.Text = "ID"
        Me.ID.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ID.Visible = False
        '
        'adi
        '
        Me.adi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adi.Image = CType(resources.GetObject("adi.Image"), System.Drawing.Image)
        Me.adi.Location = New System.Drawing.Point(2, 45)
        Me.adi.Name = "adi"
        Me.adi.Size = New System.Drawing.Size(200, 42)
        Me.adi.TabIndex = 5
        Me.adi.Text = "ADI"
        Me.adi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cra
        '
        Me.cra.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cra.Location = New System.Drawing.Point(207, 49)
        Me.cra.MaxLength = 100
        Me.cra.Name = "cra"
        Me.cra.Size = New System.Drawing.Size(591, 35)
        Me.cra.TabIndex = 0
        Me.cra.Tag = "ADI"
        '
        'idisi
        '
        Me.idisi.Enabled = False
        Me.idisi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.idisi.Location = New System.Drawing.Point(577, 12)
        Me.idisi.Name = "idisi"
        Me.idisi.Size = New System.Drawing.Size(96, 21)
        Me.idisi.TabIndex = 7
        Me.idisi.TabStop = False
        Me.idisi.Tag = "ID"
        Me.idisi.Visible = False
        '
        'turu
        '
        Me.turu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.turu.Image = CType(resources.GetObject("turu.Image"), System.Drawing.Image)
        Me.turu.Location = New System.Drawing.Point(2, 6)
        Me.turu.Name = "turu"
        Me.turu.Size = New System.Drawing.Size(201, 40)
        Me.turu.TabIndex = 4
        Me.turu.Text = "turu"
        Me.turu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'resim
        '
        Me.resim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.resim.InitialImage = CType(resources.GetObject("resim.InitialImage"), System.Drawing.Image)
        Me.resim.Location = New System.Drawing.Point(803, 42)
        Me.resim.Name = "resim"
        Me.resim.Size = New System.Drawing.Size(120, 128)
        Me.resim.TabIndex = 1
        Me.resim.TabStop = False
        '
        'p4
        '
        Me.p4.Controls.Add(Me.lokasyon)
        Me.p4.Controls.Add(Me.kartlar)
        Me.p4.Controls.Add(Me.STOKLAR)
        Me.p4.Controls.Add(Me.kullanicimi)
        Me.p4.Controls.Add(Me.eskifistedegisiklik)
        Me.p4.Controls.Add(Me.hizliodeme)
        Me.p4.Controls.Add(Me.fiyatdegistirme)
        Me.p4.Controls.Add(Me.satiriptal)
        Me.p4.Controls.Add(Me.Label3)
        Me.p4.Controls.Add(Me.iptal)
        Me.p4.Controls.Add(Me.NumericUpDown3)
        Me.p4.Controls.Add(Me.Label2)
        Me.p4.Controls.Add(Me.raporayar)
        Me.p4.Controls.Add(Me.TextBox2)
        Me.p4.Controls.Add(Me.Label1)
        Me.p4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p4.Location = New System.Drawing.Point(1, 561)
        Me.p4.Margin = New System.Windows.Forms.Padding(0)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(800, 124)
        Me.p4.TabIndex = 6
        Me.p4.Visible = False
        '
        'lokasyon
        '
        Me.lokasyon.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lokasyon.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyon.FormattingEnabled = True
        Me.lokasyon.Location = New System.Drawing.Point(207, 5)
        Me.lokasyon.Name = "lokasyon"
        Me.lokasyon.Size = New System.Drawing.Size(170, 35)
        Me.lokasyon.TabIndex = 30
        Me.lokasyon.Tag = "LOKASYONID"
        '
        'kartlar
        '
        Me.kartlar.AutoSize = True
        Me.kartlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kartlar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kartlar.Location = New System.Drawing.Point(636, 29)
        Me.kartlar.Name = "kartlar"
        Me.kartlar.Size = New System.Drawing.Size(85, 20)
        Me.kartlar.TabIndex = 27
        Me.kartlar.Tag = "KART"
        Me.kartlar.Text = "KARTLAR"
        Me.kartlar.UseVisualStyleBackColor = True
        '
        'STOKLAR
        '
        Me.STOKLAR.AutoSize = True
        Me.STOKLAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.STOKLAR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.STOKLAR.Location = New System.Drawing.Point(437, 29)
        Me.STOKLAR.Name = "STOKLAR"
        Me.STOKLAR.Size = New System.Drawing.Size(86, 20)
        Me.STOKLAR.TabIndex = 23
        Me.STOKLAR.Tag = "STOK"
        Me.STOKLAR.Text = "STOKLAR"
        Me.STOKLAR.UseVisualStyleBackColor = True
        '
        'kullanicimi
        '
        Me.kullanicimi.AutoSize = True
        Me.kullanicimi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kullanicimi.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kullanicimi.Location = New System.Drawing.Point(636, 77)
        Me.kullanicimi.Name = "kullanicimi"
        Me.kullanicimi.Size = New System.Drawing.Size(100, 20)
        Me.kullanicimi.TabIndex = 26
        Me.kullanicimi.Tag = "GARSONMU"
        Me.kullanicimi.Text = "GARSONMU"
        Me.kullanicimi.UseVisualStyleBackColor = True
        '
        'eskifistedegisiklik
        '
        Me.eskifistedegisiklik.AutoSize = True
        Me.eskifistedegisiklik.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eskifistedegisiklik.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.eskifistedegisiklik.Location = New System.Drawing.Point(437, 52)
        Me.eskifistedegisiklik.Name = "eskifistedegisiklik"
        Me.eskifistedegisiklik.Size = New System.Drawing.Size(165, 20)
        Me.eskifistedegisiklik.TabIndex = 29
        Me.eskifistedegisiklik.Tag = "ESKIFISTEDEGISIKLIK"
        Me.eskifistedegisiklik.Text = "ESKIFISTEDEGISIKLIK"
        Me.eskifistedegisiklik.UseVisualStyleBackColor = True
        '
        'hizliodeme
        '
        Me.hizliodeme.AutoSize = True
        Me.hizliodeme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.hizliodeme.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.hizliodeme.Location = New System.Drawing.Point(437, 101)
        Me.hizliodeme.Name = "hizliodeme"
        Me.hizliodeme.Size = New System.Drawing.Size(161, 20)
        Me.hizliodeme.TabIndex = 24
        Me.hizliodeme.Tag = "PERSEONELODEMESI"
        Me.hizliodeme.Text = "PERSEONELODEMESI"
        Me.hizliodeme.UseVisualStyleBackColor = True
        '
        'fiyatdegistirme
        '
        Me.fiyatdegistirme.AutoSize = True
        Me.fiyatdegistirme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fiyatdegistirme.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.fiyatdegistirme.Location = New System.Drawing.Point(437, 77)
        Me.fiyatdegistirme.Name = "fiyatdegistirme"
        Me.fiyatdegistirme.Size = New System.Drawing.Size(139, 20)
        Me.fiyatdegistirme.TabIndex = 25
        Me.fiyatdegistirme.Tag = "FIYATDEGISTIRME"
        Me.fiyatdegistirme.Text = "FIYATDEGISTIRME"
        Me.fiyatdegistirme.UseVisualStyleBackColor = True
        '
        'satiriptal
        '
        Me.satiriptal.AutoSize = True
        Me.satiriptal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.satiriptal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.satiriptal.Location = New System.Drawing.Point(636, 7)
        Me.satiriptal.Name = "satiriptal"
        Me.satiriptal.Size = New System.Drawing.Size(99, 20)
        Me.satiriptal.TabIndex = 28
        Me.satiriptal.Tag = "SATIRIPTAL"
        Me.satiriptal.Text = "SATIRIPTAL"
        Me.satiriptal.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.Location = New System.Drawing.Point(3, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 43)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = "lokasyon"
        Me.Label3.Text = "Lokasyonu"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'iptal
        '
        Me.iptal.AutoSize = True
        Me.iptal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iptal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.iptal.Location = New System.Drawing.Point(437, 7)
        Me.iptal.Name = "iptal"
        Me.iptal.Size = New System.Drawing.Size(61, 20)
        Me.iptal.TabIndex = 22
        Me.iptal.Tag = "IPTAL"
        Me.iptal.Text = "IPTAL"
        Me.iptal.UseVisualStyleBackColor = True
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(207, 86)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(91, 35)
        Me.NumericUpDown3.TabIndex = 20
        Me.NumericUpDown3.Tag = "FIYATNO"
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown3.ThousandsSeparator = True
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(3, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 41)
        Me.Label2.TabIndex = 12
        Me.Label2.Tag = "fiyatnosu"
        Me.Label2.Text = "Fiyat Nosu"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'raporayar
        '
        Me.raporayar.AutoSize = True
        Me.raporayar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.raporayar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporayar.Location = New System.Drawing.Point(636, 52)
        Me.raporayar.Name = "raporayar"
        Me.raporayar.Size = New System.Drawing.Size(70, 20)
        Me.raporayar.TabIndex = 21
        Me.raporayar.Tag = "RAPOR"
        Me.raporayar.Text = "RAPOR"
        Me.raporayar.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(207, 45)
        Me.TextBox2.MaxLength = 4
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(91, 35)
        Me.TextBox2.TabIndex = 19
        Me.TextBox2.Tag = "SIFRESI"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(3, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 43)
        Me.Label1.TabIndex = 15
        Me.Label1.Tag = "sifresi"
        Me.Label1.Text = "Sifresi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'p3
        '
        Me.p3.Controls.Add(Me.NumericUpDown2)
        Me.p3.Controls.Add(Me.NumericUpDown1)
        Me.p3.Controls.Add(Me.musreikartno)
        Me.p3.Controls.Add(Me.limitindirim)
        Me.p3.Controls.Add(Me.TextBox5)
        Me.p3.Controls.Add(Me.dogumtarihievlikitarihi)
        Me.p3.Controls.Add(Me.DateTimePicker1)
        Me.p3.Controls.Add(Me.DateTimePicker2)
        Me.p3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p3.Location = New System.Drawing.Point(1, 421)
        Me.p3.Margin = New System.Windows.Forms.Padding(0)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(800, 127)
        Me.p3.TabIndex = 5
        Me.p3.Visible = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(377, 45)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(91, 35)
        Me.NumericUpDown2.TabIndex = 15
        Me.NumericUpDown2.Tag = "INDIRIM"
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(207, 45)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {500000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(168, 35)
        Me.NumericUpDown1.TabIndex = 14
        Me.NumericUpDown1.Tag = "LIMIT"
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'musreikartno
        '
        Me.musreikartno.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.musreikartno.Image = CType(resources.GetObject("musreikartno.Image"), System.Drawing.Image)
        Me.musreikartno.Location = New System.Drawing.Point(3, 1)
        Me.musreikartno.Name = "musreikartno"
        Me.musreikartno.Size = New System.Drawing.Size(200, 43)
        Me.musreikartno.TabIndex = 2
        Me.musreikartno.Text = "MUSTERIKARTNO"
        Me.musreikartno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'limitindirim
        '
        Me.limitindirim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.limitindirim.Image = CType(resources.GetObject("limitindirim.Image"), System.Drawing.Image)
        Me.limitindirim.Location = New System.Drawing.Point(3, 42)
        Me.limitindirim.Name = "limitindirim"
        Me.limitindirim.Size = New System.Drawing.Size(200, 43)
        Me.limitindirim.TabIndex = 3
        Me.limitindirim.Text = "LIMIT/INDIRIM"
        Me.limitindirim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(207, 4)
        Me.TextBox5.MaxLength = 20
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(168, 35)
        Me.TextBox5.TabIndex = 13
        Me.TextBox5.Tag = "MUSTERIKARTNO"
        '
        'dogumtarihievlikitarihi
        '
        Me.dogumtarihievlikitarihi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.dogumtarihievlikitarihi.Image = CType(resources.GetObject("dogumtarihievlikitarihi.Image"), System.Drawing.Image)
        Me.dogumtarihievlikitarihi.Location = New System.Drawing.Point(3, 84)
        Me.dogumtarihievlikitarihi.Name = "dogumtarihievlikitarihi"
        Me.dogumtarihievlikitarihi.Size = New System.Drawing.Size(200, 42)
        Me.dogumtarihievlikitarihi.TabIndex = 5
        Me.dogumtarihievlikitarihi.Text = "DOGUMTARIHI"
        Me.dogumtarihievlikitarihi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(207, 88)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(168, 35)
        Me.DateTimePicker1.TabIndex = 16
        Me.DateTimePicker1.Tag = "DOGUMTARIHI"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(377, 88)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(158, 35)
        Me.DateTimePicker2.TabIndex = 17
        Me.DateTimePicker2.Tag = "EVLILIKTARIHI"
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MaskedTextBox3.Location = New System.Drawing.Point(416, 128)
        Me.MaskedTextBox3.Mask = "(999) 000-00-00"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(179, 35)
        Me.MaskedTextBox3.TabIndex = 8
        Me.MaskedTextBox3.Tag = "TELEFONIS"
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MaskedTextBox2.Location = New System.Drawing.Point(597, 128)
        Me.MaskedTextBox2.Mask = "(999) 000-00-00"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(201, 35)
        Me.MaskedTextBox2.TabIndex = 7
        Me.MaskedTextBox2.Tag = "TELEFONEV"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MaskedTextBox1.Location = New System.Drawing.Point(207, 128)
        Me.MaskedTextBox1.Mask = "(999) 000-00-00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(205, 35)
        Me.MaskedTextBox1.TabIndex = 6
        Me.MaskedTextBox1.Tag = "TELEFONCEP"
        '
        'ADRES
        '
        Me.ADRES.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ADRES.Image = CType(resources.GetObject("ADRES.Image"), System.Drawing.Image)
        Me.ADRES.Location = New System.Drawing.Point(2, 3)
        Me.ADRES.Name = "ADRES"
        Me.ADRES.Size = New System.Drawing.Size(200, 43)
        Me.ADRES.TabIndex = 4
        Me.ADRES.Text = "ADRES"
        Me.ADRES.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ililce
        '
        Me.ililce.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ililce.Image = CType(resources.GetObject("ililce.Image"), System.Drawing.Image)
        Me.ililce.Location = New System.Drawing.Point(2, 44)
        Me.ililce.Name = "ililce"
        Me.ililce.Size = New System.Drawing.Size(200, 43)
        Me.ililce.TabIndex = 5
        Me.ililce.Text = "IL"
        Me.ililce.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'verginodaire
        '
        Me.verginodaire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.verginodaire.Image = CType(resources.GetObject("verginodaire.Image"), System.Drawing.Image)
        Me.verginodaire.Location = New System.Drawing.Point(2, 84)
        Me.verginodaire.Name = "verginodaire"
        Me.verginodaire.Size = New System.Drawing.Size(200, 43)
        Me.verginodaire.TabIndex = 7
        Me.verginodaire.Text = "VERGINO"
        Me.verginodaire.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'telefoncep
        '
        Me.telefoncep.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.telefoncep.Image = CType(resources.GetObject("telefoncep.Image"), System.Drawing.Image)
        Me.telefoncep.Location = New System.Drawing.Point(3, 124)
        Me.telefoncep.Name = "telefoncep"
        Me.telefoncep.Size = New System.Drawing.Size(200, 43)
        Me.telefoncep.TabIndex = 8
        Me.telefoncep.Text = "TELEFONCEP"
        Me.telefoncep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'email
        '
        Me.email.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.email.Image = CType(resources.GetObject("email.Image"), System.Drawing.Image)
        Me.email.Location = New System.Drawing.Point(3, 164)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(200, 42)
        Me.email.TabIndex = 11
        Me.email.Text = "EMAIL"
        Me.email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(207, 7)
        Me.TextBox7.MaxLength = 150
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(591, 35)
        Me.TextBox7.TabIndex = 1
        Me.TextBox7.Tag = "ADRES"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(416, 88)
        Me.TextBox10.MaxLength = 150
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(382, 35)
        Me.TextBox10.TabIndex = 5
        Me.TextBox10.Tag = "VERGIDAIRE"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(207, 88)
        Me.TextBox11.MaxLength = 12
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(206, 35)
        Me.TextBox11.TabIndex = 4
        Me.TextBox11.Tag = "VERGINO"
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(207, 167)
        Me.TextBox15.MaxLength = 100
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(591, 35)
        Me.TextBox15.TabIndex = 9
        Me.TextBox15.Tag = "EMAIL"
        '
        'il
        '
        Me.il.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.il.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.il.FormattingEnabled = True
        Me.il.Location = New System.Drawing.Point(207, 48)
        Me.il.Name = "il"
        Me.il.Size = New System.Drawing.Size(206, 35)
        Me.il.TabIndex = 2
        Me.il.Tag = "IL"
        '
        'p2
        '
        Me.p2.Controls.Add(Me.iban)
        Me.p2.Controls.Add(Me.TextBox6)
        Me.p2.Controls.Add(Me.TextBox4)
        Me.p2.Controls.Add(Me.subehesap)
        Me.p2.Controls.Add(Me.TextBox3)
        Me.p2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p2.Location = New System.Drawing.Point(1, 336)
        Me.p2.Margin = New System.Windows.Forms.Padding(0)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(800, 82)
        Me.p2.TabIndex = 4
        Me.p2.Visible = False
        '
        'iban
        '
        Me.iban.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.iban.Image = CType(resources.GetObject("iban.Image"), System.Drawing.Image)
        Me.iban.Location = New System.Drawing.Point(3, 39)
        Me.iban.Name = "iban"
        Me.iban.Size = New System.Drawing.Size(200, 42)
        Me.iban.TabIndex = 0
        Me.iban.Text = "İBAN"
        Me.iban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(207, 43)
        Me.TextBox6.MaxLength = 34
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(590, 35)
        Me.TextBox6.TabIndex = 12
        Me.TextBox6.Tag = "IBAN"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(498, 3)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(299, 35)
        Me.TextBox4.TabIndex = 11
        Me.TextBox4.Tag = "HESAPNO"
        '
        'subehesap
        '
        Me.subehesap.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.subehesap.Image = CType(resources.GetObject("subehesap.Image"), System.Drawing.Image)
        Me.subehesap.Location = New System.Drawing.Point(3, -1)
        Me.subehesap.Name = "subehesap"
        Me.subehesap.Size = New System.Drawing.Size(200, 43)
        Me.subehesap.TabIndex = 4
        Me.subehesap.Text = "ŞUBE"
        Me.subehesap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(206, 3)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(289, 35)
        Me.TextBox3.TabIndex = 10
        Me.TextBox3.Tag = "SUBE"
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        Me.EP.RightToLeft = True
        '
        'webcambtn
        '
        Me.webcambtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.webcambtn.Location = New System.Drawing.Point(803, 170)
        Me.webcambtn.Name = "webcambtn"
        Me.webcambtn.Size = New System.Drawing.Size(120, 43)
        Me.webcambtn.TabIndex = 0
        Me.webcambtn.TabStop = False
        Me.webcambtn.Text = "Button1"
        Me.webcambtn.UseVisualStyleBackColor = True
        '
        'p1
        '
        Me.p1.Controls.Add(Me.ilce)
        Me.p1.Controls.Add(Me.MaskedTextBox3)
        Me.p1.Controls.Add(Me.MaskedTextBox2)
        Me.p1.Controls.Add(Me.MaskedTextBox1)
        Me.p1.Controls.Add(Me.ADRES)
        Me.p1.Controls.Add(Me.ililce)
        Me.p1.Controls.Add(Me.verginodaire)
        Me.p1.Controls.Add(Me.telefoncep)
        Me.p1.Controls.Add(Me.email)
        Me.p1.Controls.Add(Me.TextBox7)
        Me.p1.Controls.Add(Me.TextBox10)
        Me.p1.Controls.Add(Me.TextBox11)
        Me.p1.Controls.Add(Me.TextBox15)
        Me.p1.Controls.Add(Me.il)
        Me.p1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p1.Location = New System.Drawing.Point(1, 125)
        Me.p1.Margin = New System.Windows.Forms.Padding(0)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(800, 207)
        Me.p1.TabIndex = 3
        Me.p1.Visible = False
        '
        'ilce
        '
        Me.ilce.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ilce.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ilce.FormattingEnabled = True
        Me.ilce.Location = New System.Drawing.Point(416, 48)
        Me.ilce.Name = "ilce"
        Me.ilce.Size = New System.Drawing.Size(382, 35)
        Me.ilce.TabIndex = 3
        Me.ilce.Tag = "ILCE"
        '
        'p0
        '
        Me.p0.Controls.Add(Me.TextBox1)
        Me.p0.Controls.Add(Me.ustidim)
        Me.p0.Controls.Add(Me.carituru)
        Me.p0.Controls.Add(Me.ID)
        Me.p0.Controls.Add(Me.adi)
        Me.p0.Controls.Add(Me.cra)
        Me.p0.Controls.Add(Me.idisi)
        Me.p0.Controls.Add(Me.turu)
        Me.p0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.p0.Location = New System.Drawing.Point(1, 36)
        Me.p0.Margin = New System.Windows.Forms.Padding(0)
        Me.p0.Name = "p0"
        Me.p0.Size = New System.Drawing.Size(800, 88)
        Me.p0.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.karttinitim, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(924, 40)
        Me.TableLayoutPanel1.TabIndex = 83
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(724, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 85
        Me.kapat.Text = "kart"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'karttinitim
        '
        Me.karttinitim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.karttinitim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karttinitim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.karttinitim.Image = CType(resources.GetObject("karttinitim.Image"), System.Drawing.Image)
        Me.karttinitim.Location = New System.Drawing.Point(0, 0)
        Me.karttinitim.Margin = New System.Windows.Forms.Padding(0)
        Me.karttinitim.Name = "karttinitim"
        Me.karttinitim.Size = New System.Drawing.Size(724, 40)
        Me.karttinitim.TabIndex = 84
        Me.karttinitim.Text = "kart"
        Me.karttinitim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(924, 763)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.webcambtn)
        Me.Controls.Add(Me.resim)
        Me.Controls.Add(Me.p0)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.p2)
        Me.Controls.Add(Me.p3)
        Me.Controls.Add(Me.p4)
        Me.Controls.Add(Me.p5)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "kart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.p5.ResumeLayout(False)
        Me.buttonp.ResumeLayout(False)
        CType(Me.resim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p4.ResumeLayout(False)
        Me.p4.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p3.ResumeLayout(False)
        Me.p3.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p2.ResumeLayout(False)
        Me.p2.PerformLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p1.ResumeLayout(False)
        Me.p1.PerformLayout()
        Me.p0.ResumeLayout(False)
        Me.p0.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p5 As System.Windows.Forms.Panel
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ustidim As System.Windows.Forms.TextBox
    Friend WithEvents carituru As System.Windows.Forms.ComboBox
    Friend WithEvents ID As System.Windows.Forms.Label
    Friend WithEvents turu As System.Windows.Forms.Label
    Friend WithEvents adi As System.Windows.Forms.Label
    Friend WithEvents cra As System.Windows.Forms.TextBox
    Friend WithEvents idisi As System.Windows.Forms.TextBox
    Friend WithEvents p4 As System.Windows.Forms.Panel
    Friend WithEvents eskifistedegisiklik As System.Windows.Forms.CheckBox
    Friend WithEvents hizliodeme As System.Windows.Forms.CheckBox
    Friend WithEvents fiyatdegistirme As System.Windows.Forms.CheckBox
    Friend WithEvents satiriptal As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents iptal As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents raporayar As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents resim As System.Windows.Forms.PictureBox
    Friend WithEvents kullanicimi As System.Windows.Forms.CheckBox
    Friend WithEvents p3 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents musreikartno As System.Windows.Forms.Label
    Friend WithEvents limitindirim As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents dogumtarihievlikitarihi As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ADRES As System.Windows.Forms.Label
    Friend WithEvents ililce As System.Windows.Forms.Label
    Friend WithEvents verginodaire As System.Windows.Forms.Label
    Friend WithEvents telefoncep As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents il As System.Windows.Forms.ComboBox
    Friend WithEvents p2 As System.Windows.Forms.Panel
    Friend WithEvents iban As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents subehesap As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider
    Friend WithEvents kartlar As System.Windows.Forms.CheckBox
    Friend WithEvents STOKLAR As System.Windows.Forms.CheckBox
    Friend WithEvents webcambtn As System.Windows.Forms.Button
    Friend WithEvents p1 As System.Windows.Forms.Panel
    Friend WithEvents p0 As System.Windows.Forms.Panel
    Friend WithEvents buttonp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ilce As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents karttinitim As System.Windows.Forms.Label
    Friend WithEvents lokasyon As System.Windows.Forms.ComboBox
End Class
