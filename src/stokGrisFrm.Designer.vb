<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokGrisFrm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokGrisFrm))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.STOKID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BIRIM = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.MIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DAHILFIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INDIRIM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tarihbelgeno = New System.Windows.Forms.Label()
        Me.lokasyonlar = New System.Windows.Forms.ComboBox()
        Me.cariAdiT = New System.Windows.Forms.TextBox()
        Me.lokasyon = New System.Windows.Forms.Label()
        Me.cariadi = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tarihi = New System.Windows.Forms.DateTimePicker()
        Me.belgeno = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kayit = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.yeni = New System.Windows.Forms.Button()
        Me.TOPLAM = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.stokgris = New System.Windows.Forms.Label()
        Me.WF = New System.ComponentModel.BackgroundWorker()
        Me.anapanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel3, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 117.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.anapanel.Size = New System.Drawing.Size(1198, 628)
        Me.anapanel.TabIndex = 261
        '
        'grd
        '
        Me.grd.AllowDrop = True
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID, Me.BARKOD, Me.ADI, Me.BIRIM, Me.MIKTAR, Me.FIYAT, Me.DAHILFIYAT, Me.TUTAR, Me.INDIRIM, Me.KDV})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 157)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(1198, 391)
        Me.grd.TabIndex = 4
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
        Me.BARKOD.HeaderText = "BARKOD"
        Me.BARKOD.Name = "BARKOD"
        Me.BARKOD.Width = 130
        '
        'ADI
        '
        Me.ADI.Frozen = True
        Me.ADI.HeaderText = "ADI"
        Me.ADI.Name = "ADI"
        Me.ADI.Width = 350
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
        'MIKTAR
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0"
        Me.MIKTAR.DefaultCellStyle = DataGridViewCellStyle1
        Me.MIKTAR.Frozen = True
        Me.MIKTAR.HeaderText = "MIKTAR"
        Me.MIKTAR.MaxInputLength = 20
        Me.MIKTAR.Name = "MIKTAR"
        '
        'FIYAT
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        DataGridViewCellStyle2.NullValue = "0"
        Me.FIYAT.DefaultCellStyle = DataGridViewCellStyle2
        Me.FIYAT.Frozen = True
        Me.FIYAT.HeaderText = "FIYAT"
        Me.FIYAT.MaxInputLength = 20
        Me.FIYAT.Name = "FIYAT"
        Me.FIYAT.Width = 120
        '
        'DAHILFIYAT
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N4"
        DataGridViewCellStyle3.NullValue = "0"
        Me.DAHILFIYAT.DefaultCellStyle = DataGridViewCellStyle3
        Me.DAHILFIYAT.Frozen = True
        Me.DAHILFIYAT.HeaderText = "DAHILFIYAT"
        Me.DAHILFIYAT.MaxInputLength = 20
        Me.DAHILFIYAT.Name = "DAHILFIYAT"
        Me.DAHILFIYAT.Width = 120
        '
        'TUTAR
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N4"
        DataGridViewCellStyle4.NullValue = "0"
        Me.TUTAR.DefaultCellStyle = DataGridViewCellStyle4
        Me.TUTAR.Frozen = True
        Me.TUTAR.HeaderText = "TUTAR"
        Me.TUTAR.MaxInputLength = 26
        Me.TUTAR.Name = "TUTAR"
        Me.TUTAR.ReadOnly = True
        Me.TUTAR.Width = 140
        '
        'INDIRIM
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INDIRIM.DefaultCellStyle = DataGridViewCellStyle5
        Me.INDIRIM.Frozen = True
        Me.INDIRIM.HeaderText = "INDIRIM"
        Me.INDIRIM.Name = "INDIRIM"
        Me.INDIRIM.Width = 120
        '
        'KDV
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = "0"
        Me.KDV.DefaultCellStyle = DataGridViewCellStyle6
        Me.KDV.HeaderText = "KDV"
        Me.KDV.Name = "KDV"
        Me.KDV.ReadOnly = True
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 2
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Controls.Add(Me.tarihbelgeno, 0, 1)
        Me.ustpanel.Controls.Add(Me.lokasyonlar, 1, 0)
        Me.ustpanel.Controls.Add(Me.cariAdiT, 1, 2)
        Me.ustpanel.Controls.Add(Me.lokasyon, 0, 0)
        Me.ustpanel.Controls.Add(Me.cariadi, 0, 2)
        Me.ustpanel.Controls.Add(Me.TableLayoutPanel2, 1, 1)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(3, 43)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 3
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.ustpanel.Size = New System.Drawing.Size(1192, 111)
        Me.ustpanel.TabIndex = 1
        '
        'tarihbelgeno
        '
        Me.tarihbelgeno.AutoSize = True
        Me.tarihbelgeno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tarihbelgeno.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarihbelgeno.Image = CType(resources.GetObject("tarihbelgeno.Image"), System.Drawing.Image)
        Me.tarihbelgeno.Location = New System.Drawing.Point(0, 37)
        Me.tarihbelgeno.Margin = New System.Windows.Forms.Padding(0)
        Me.tarihbelgeno.Name = "tarihbelgeno"
        Me.tarihbelgeno.Size = New System.Drawing.Size(205, 37)
        Me.tarihbelgeno.TabIndex = 261
        Me.tarihbelgeno.Text = "Tarih/Belgeno"
        Me.tarihbelgeno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lokasyonlar
        '
        Me.lokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lokasyonlar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyonlar.FormattingEnabled = True
        Me.lokasyonlar.Location = New System.Drawing.Point(206, 1)
        Me.lokasyonlar.Margin = New System.Windows.Forms.Padding(1)
        Me.lokasyonlar.Name = "lokasyonlar"
        Me.lokasyonlar.Size = New System.Drawing.Size(413, 35)
        Me.lokasyonlar.TabIndex = 0
        '
        'cariAdiT
        '
        Me.cariAdiT.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cariAdiT.Location = New System.Drawing.Point(206, 75)
        Me.cariAdiT.Margin = New System.Windows.Forms.Padding(1)
        Me.cariAdiT.Name = "cariAdiT"
        Me.cariAdiT.Size = New System.Drawing.Size(702, 35)
        Me.cariAdiT.TabIndex = 3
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
        Me.lokasyon.Size = New System.Drawing.Size(205, 37)
        Me.lokasyon.TabIndex = 261
        Me.lokasyon.Text = "Label1"
        Me.lokasyon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cariadi
        '
        Me.cariadi.AutoSize = True
        Me.cariadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cariadi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cariadi.Image = CType(resources.GetObject("cariadi.Image"), System.Drawing.Image)
        Me.cariadi.Location = New System.Drawing.Point(0, 74)
        Me.cariadi.Margin = New System.Windows.Forms.Padding(0)
        Me.cariadi.Name = "cariadi"
        Me.cariadi.Size = New System.Drawing.Size(205, 37)
        Me.cariadi.TabIndex = 261
        Me.cariadi.Text = "cari"
        Me.cariadi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 249.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tarihi, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.belgeno, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(205, 37)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(987, 37)
        Me.TableLayoutPanel2.TabIndex = 263
        '
        'tarihi
        '
        Me.tarihi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tarihi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarihi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tarihi.Location = New System.Drawing.Point(1, 1)
        Me.tarihi.Margin = New System.Windows.Forms.Padding(1)
        Me.tarihi.Name = "tarihi"
        Me.tarihi.Size = New System.Drawing.Size(163, 35)
        Me.tarihi.TabIndex = 1
        Me.tarihi.Tag = "DOGUMTARIHI"
        '
        'belgeno
        '
        Me.belgeno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.belgeno.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.belgeno.Location = New System.Drawing.Point(166, 1)
        Me.belgeno.Margin = New System.Windows.Forms.Padding(1)
        Me.belgeno.MaxLength = 20
        Me.belgeno.Name = "belgeno"
        Me.belgeno.Size = New System.Drawing.Size(247, 35)
        Me.belgeno.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kayit, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.sil, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.yeni, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TOPLAM, 3, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 549)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1196, 78)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.Location = New System.Drawing.Point(1046, 30)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(150, 48)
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
        Me.sil.Location = New System.Drawing.Point(896, 30)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(150, 48)
        Me.sil.TabIndex = 6
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.Location = New System.Drawing.Point(746, 30)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(150, 48)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'TOPLAM
        '
        Me.TOPLAM.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.TOPLAM, 2)
        Me.TOPLAM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOPLAM.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TOPLAM.Location = New System.Drawing.Point(899, 0)
        Me.TOPLAM.Name = "TOPLAM"
        Me.TOPLAM.Size = New System.Drawing.Size(294, 30)
        Me.TOPLAM.TabIndex = 0
        Me.TOPLAM.Text = "0.00"
        Me.TOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.stokgris, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(1198, 40)
        Me.TableLayoutPanel3.TabIndex = 5
        '
        'kapat
        '
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(998, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 7
        Me.kapat.Text = "Label1"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokgris
        '
        Me.stokgris.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stokgris.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokgris.Image = CType(resources.GetObject("stokgris.Image"), System.Drawing.Image)
        Me.stokgris.Location = New System.Drawing.Point(0, 0)
        Me.stokgris.Margin = New System.Windows.Forms.Padding(0)
        Me.stokgris.Name = "stokgris"
        Me.stokgris.Size = New System.Drawing.Size(998, 40)
        Me.stokgris.TabIndex = 6
        Me.stokgris.Text = "Label1"
        Me.stokgris.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokGrisFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1198, 628)
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "stokGrisFrm"
        Me.Text = "stokGris"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cariadi As System.Windows.Forms.Label
    Friend WithEvents cariAdiT As System.Windows.Forms.TextBox
    Friend WithEvents tarihbelgeno As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TOPLAM As System.Windows.Forms.Label
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents lokasyon As System.Windows.Forms.Label
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tarihi As System.Windows.Forms.DateTimePicker
    Friend WithEvents belgeno As System.Windows.Forms.TextBox
    Friend WithEvents STOKID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BIRIM As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAHILFIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INDIRIM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents stokgris As System.Windows.Forms.Label
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker

End Class
