<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokSayimFrm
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokSayimFrm))
        Me.tarihbelgeno = New System.Windows.Forms.Label()
        Me.TOPLAM = New System.Windows.Forms.Label()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lokasyonlar = New System.Windows.Forms.ComboBox()
        Me.lokasyon = New System.Windows.Forms.Label()
        Me.tarihi = New System.Windows.Forms.DateTimePicker()
        Me.kayit = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.alatpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.sayimlistesi = New System.Windows.Forms.Button()
        Me.yeni = New System.Windows.Forms.Button()
        Me.hesapla = New System.Windows.Forms.Button()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.STOKID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELDEKIMIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bgrd = New System.Windows.Forms.DataGridView()
        Me.STOKID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BIRIM = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.MIKTAR2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DAHILFIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INDIRIM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.stoksayim = New System.Windows.Forms.Label()
        Me.Ep = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.WF = New System.ComponentModel.BackgroundWorker()
        Me.ustpanel.SuspendLayout()
        Me.alatpanel.SuspendLayout()
        Me.anapanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Ep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tarihbelgeno
        '
        Me.tarihbelgeno.AutoSize = True
        Me.tarihbelgeno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tarihbelgeno.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarihbelgeno.Image = CType(resources.GetObject("tarihbelgeno.Image"), System.Drawing.Image)
        Me.tarihbelgeno.Location = New System.Drawing.Point(0, 39)
        Me.tarihbelgeno.Margin = New System.Windows.Forms.Padding(0)
        Me.tarihbelgeno.Name = "tarihbelgeno"
        Me.tarihbelgeno.Size = New System.Drawing.Size(202, 39)
        Me.tarihbelgeno.TabIndex = 261
        Me.tarihbelgeno.Text = "Tarih/Belgeno"
        Me.tarihbelgeno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TOPLAM
        '
        Me.TOPLAM.AutoSize = True
        Me.alatpanel.SetColumnSpan(Me.TOPLAM, 2)
        Me.TOPLAM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOPLAM.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TOPLAM.Location = New System.Drawing.Point(591, 0)
        Me.TOPLAM.Name = "TOPLAM"
        Me.TOPLAM.Size = New System.Drawing.Size(390, 35)
        Me.TOPLAM.TabIndex = 0
        Me.TOPLAM.Text = "0.00"
        Me.TOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 3
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 202.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Controls.Add(Me.tarihbelgeno, 0, 1)
        Me.ustpanel.Controls.Add(Me.lokasyonlar, 1, 0)
        Me.ustpanel.Controls.Add(Me.lokasyon, 0, 0)
        Me.ustpanel.Controls.Add(Me.tarihi, 1, 1)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 2
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.Size = New System.Drawing.Size(984, 78)
        Me.ustpanel.TabIndex = 1
        '
        'lokasyonlar
        '
        Me.lokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lokasyonlar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyonlar.FormattingEnabled = True
        Me.lokasyonlar.Location = New System.Drawing.Point(203, 1)
        Me.lokasyonlar.Margin = New System.Windows.Forms.Padding(1)
        Me.lokasyonlar.Name = "lokasyonlar"
        Me.lokasyonlar.Size = New System.Drawing.Size(298, 35)
        Me.lokasyonlar.TabIndex = 0
        '
        'lokasyon
        '
        Me.lokasyon.AutoSize = True
        Me.lokasyon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lokasyon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyon.Image = CType(resources.GetObject("lokasyon.Image"), System.Drawing.Image)
        Me.lokasyon.Location = New System.Drawing.Point(0, 0)
        Me.lokasyon.Margin = New System.Windows.Forms.Padding(0)
        Me.lokasyon.Name = "lokasyon"
        Me.lokasyon.Size = New System.Drawing.Size(202, 39)
        Me.lokasyon.TabIndex = 261
        Me.lokasyon.Text = "Label1"
        Me.lokasyon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tarihi
        '
        Me.tarihi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarihi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tarihi.Location = New System.Drawing.Point(203, 40)
        Me.tarihi.Margin = New System.Windows.Forms.Padding(1)
        Me.tarihi.Name = "tarihi"
        Me.tarihi.Size = New System.Drawing.Size(190, 35)
        Me.tarihi.TabIndex = 262
        Me.tarihi.Tag = "DOGUMTARIHI"
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.Location = New System.Drawing.Point(784, 35)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(200, 45)
        Me.kayit.TabIndex = 7
        Me.kayit.Text = "kayit"
        Me.kayit.UseVisualStyleBackColor = False
        '
        'sil
        '
        Me.sil.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ForeColor = System.Drawing.Color.White
        Me.sil.Location = New System.Drawing.Point(588, 35)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(196, 45)
        Me.sil.TabIndex = 6
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'alatpanel
        '
        Me.alatpanel.ColumnCount = 5
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.alatpanel.Controls.Add(Me.sayimlistesi, 0, 1)
        Me.alatpanel.Controls.Add(Me.kayit, 4, 1)
        Me.alatpanel.Controls.Add(Me.sil, 3, 1)
        Me.alatpanel.Controls.Add(Me.yeni, 2, 1)
        Me.alatpanel.Controls.Add(Me.hesapla, 0, 1)
        Me.alatpanel.Controls.Add(Me.TOPLAM, 3, 0)
        Me.alatpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.alatpanel.Location = New System.Drawing.Point(0, 496)
        Me.alatpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.alatpanel.Name = "alatpanel"
        Me.alatpanel.RowCount = 2
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.alatpanel.Size = New System.Drawing.Size(984, 80)
        Me.alatpanel.TabIndex = 2
        '
        'sayimlistesi
        '
        Me.sayimlistesi.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sayimlistesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sayimlistesi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sayimlistesi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sayimlistesi.ForeColor = System.Drawing.Color.White
        Me.sayimlistesi.Location = New System.Drawing.Point(196, 35)
        Me.sayimlistesi.Margin = New System.Windows.Forms.Padding(0)
        Me.sayimlistesi.Name = "sayimlistesi"
        Me.sayimlistesi.Size = New System.Drawing.Size(196, 45)
        Me.sayimlistesi.TabIndex = 10
        Me.sayimlistesi.Text = "sayım listesi"
        Me.sayimlistesi.UseVisualStyleBackColor = False
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.Location = New System.Drawing.Point(392, 35)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(196, 45)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'hesapla
        '
        Me.hesapla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.hesapla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hesapla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.hesapla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.hesapla.ForeColor = System.Drawing.Color.White
        Me.hesapla.Location = New System.Drawing.Point(0, 35)
        Me.hesapla.Margin = New System.Windows.Forms.Padding(0)
        Me.hesapla.Name = "hesapla"
        Me.hesapla.Size = New System.Drawing.Size(196, 45)
        Me.hesapla.TabIndex = 9
        Me.hesapla.Text = "hesapla"
        Me.hesapla.UseVisualStyleBackColor = False
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.bgrd, 0, 3)
        Me.anapanel.Controls.Add(Me.alatpanel, 0, 4)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 5
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.anapanel.Size = New System.Drawing.Size(984, 576)
        Me.anapanel.TabIndex = 262
        '
        'grd
        '
        Me.grd.AllowDrop = True
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Gainsboro
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID, Me.BARKOD, Me.ADI, Me.MIKTAR, Me.ELDEKIMIKTAR})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 118)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.grd.Size = New System.Drawing.Size(984, 378)
        Me.grd.TabIndex = 5
        '
        'STOKID
        '
        Me.STOKID.Frozen = True
        Me.STOKID.HeaderText = "STOKID"
        Me.STOKID.Name = "STOKID"
        Me.STOKID.Visible = False
        Me.STOKID.Width = 70
        '
        'BARKOD
        '
        Me.BARKOD.Frozen = True
        Me.BARKOD.HeaderText = "barkod"
        Me.BARKOD.Name = "BARKOD"
        Me.BARKOD.Width = 130
        '
        'ADI
        '
        Me.ADI.Frozen = True
        Me.ADI.HeaderText = "adi"
        Me.ADI.MaxInputLength = 150
        Me.ADI.Name = "ADI"
        Me.ADI.Width = 300
        '
        'MIKTAR
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.MIKTAR.DefaultCellStyle = DataGridViewCellStyle24
        Me.MIKTAR.Frozen = True
        Me.MIKTAR.HeaderText = "miktar"
        Me.MIKTAR.MaxInputLength = 20
        Me.MIKTAR.Name = "MIKTAR"
        '
        'ELDEKIMIKTAR
        '
        Me.ELDEKIMIKTAR.HeaderText = "eldekimiktar"
        Me.ELDEKIMIKTAR.Name = "ELDEKIMIKTAR"
        Me.ELDEKIMIKTAR.ReadOnly = True
        '
        'bgrd
        '
        Me.bgrd.AllowDrop = True
        Me.bgrd.BackgroundColor = System.Drawing.Color.White
        Me.bgrd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bgrd.ColumnHeadersHeight = 40
        Me.bgrd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID2, Me.BARKOD2, Me.ADI2, Me.BIRIM, Me.MIKTAR2, Me.FIYAT, Me.DAHILFIYAT, Me.TUTAR, Me.INDIRIM, Me.KDV})
        Me.bgrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bgrd.Location = New System.Drawing.Point(3, 499)
        Me.bgrd.Name = "bgrd"
        Me.bgrd.Size = New System.Drawing.Size(978, 1)
        Me.bgrd.TabIndex = 5
        Me.bgrd.Visible = False
        '
        'STOKID2
        '
        Me.STOKID2.Frozen = True
        Me.STOKID2.HeaderText = "STOKID"
        Me.STOKID2.Name = "STOKID2"
        Me.STOKID2.Visible = False
        Me.STOKID2.Width = 70
        '
        'BARKOD2
        '
        Me.BARKOD2.Frozen = True
        Me.BARKOD2.HeaderText = "BARKOD"
        Me.BARKOD2.Name = "BARKOD2"
        Me.BARKOD2.Width = 130
        '
        'ADI2
        '
        Me.ADI2.Frozen = True
        Me.ADI2.HeaderText = "ADI"
        Me.ADI2.Name = "ADI2"
        Me.ADI2.Width = 350
        '
        'BIRIM
        '
        Me.BIRIM.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.BIRIM.Frozen = True
        Me.BIRIM.HeaderText = "BIRIM"
        Me.BIRIM.Name = "BIRIM"
        Me.BIRIM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BIRIM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BIRIM.Visible = False
        Me.BIRIM.Width = 80
        '
        'MIKTAR2
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = "0"
        Me.MIKTAR2.DefaultCellStyle = DataGridViewCellStyle19
        Me.MIKTAR2.Frozen = True
        Me.MIKTAR2.HeaderText = "MIKTAR"
        Me.MIKTAR2.MaxInputLength = 20
        Me.MIKTAR2.Name = "MIKTAR2"
        '
        'FIYAT
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N4"
        DataGridViewCellStyle17.NullValue = "0"
        Me.FIYAT.DefaultCellStyle = DataGridViewCellStyle17
        Me.FIYAT.Frozen = True
        Me.FIYAT.HeaderText = "FIYAT"
        Me.FIYAT.MaxInputLength = 20
        Me.FIYAT.Name = "FIYAT"
        Me.FIYAT.Width = 120
        '
        'DAHILFIYAT
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N4"
        DataGridViewCellStyle18.NullValue = "0"
        Me.DAHILFIYAT.DefaultCellStyle = DataGridViewCellStyle18
        Me.DAHILFIYAT.Frozen = True
        Me.DAHILFIYAT.HeaderText = "DAHILFIYAT"
        Me.DAHILFIYAT.MaxInputLength = 20
        Me.DAHILFIYAT.Name = "DAHILFIYAT"
        Me.DAHILFIYAT.Width = 120
        '
        'TUTAR
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N4"
        DataGridViewCellStyle16.NullValue = "0"
        Me.TUTAR.DefaultCellStyle = DataGridViewCellStyle16
        Me.TUTAR.Frozen = True
        Me.TUTAR.HeaderText = "TUTAR"
        Me.TUTAR.MaxInputLength = 26
        Me.TUTAR.Name = "TUTAR"
        Me.TUTAR.ReadOnly = True
        Me.TUTAR.Width = 140
        '
        'INDIRIM
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INDIRIM.DefaultCellStyle = DataGridViewCellStyle14
        Me.INDIRIM.Frozen = True
        Me.INDIRIM.HeaderText = "INDIRIM"
        Me.INDIRIM.Name = "INDIRIM"
        Me.INDIRIM.Width = 120
        '
        'KDV
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = "0"
        Me.KDV.DefaultCellStyle = DataGridViewCellStyle15
        Me.KDV.HeaderText = "KDV"
        Me.KDV.Name = "KDV"
        Me.KDV.ReadOnly = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.stoksayim, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 40)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(784, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stoksayim
        '
        Me.stoksayim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.stoksayim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stoksayim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stoksayim.Image = CType(resources.GetObject("stoksayim.Image"), System.Drawing.Image)
        Me.stoksayim.Location = New System.Drawing.Point(0, 0)
        Me.stoksayim.Margin = New System.Windows.Forms.Padding(0)
        Me.stoksayim.Name = "stoksayim"
        Me.stoksayim.Size = New System.Drawing.Size(784, 40)
        Me.stoksayim.TabIndex = 7
        Me.stoksayim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ep
        '
        Me.Ep.ContainerControl = Me
        '
        'WF
        '
        '
        'stokSayimFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "stokSayimFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.alatpanel.ResumeLayout(False)
        Me.alatpanel.PerformLayout()
        Me.anapanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Ep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tarihbelgeno As System.Windows.Forms.Label
    Friend WithEvents TOPLAM As System.Windows.Forms.Label
    Friend WithEvents alatpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents lokasyon As System.Windows.Forms.Label
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bgrd As System.Windows.Forms.DataGridView
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents sayimlistesi As System.Windows.Forms.Button
    Friend WithEvents hesapla As System.Windows.Forms.Button
    Friend WithEvents STOKID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BIRIM As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MIKTAR2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAHILFIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INDIRIM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tarihi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents STOKID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELDEKIMIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents stoksayim As System.Windows.Forms.Label
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker
End Class
