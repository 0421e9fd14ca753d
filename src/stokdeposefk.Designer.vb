<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokdeposefk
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokdeposefk))
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.INDIRIM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STOKID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DAHILFIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIYAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MIKTAR2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BIRIM = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tarihbelgeno = New System.Windows.Forms.Label()
        Me.cikis = New System.Windows.Forms.ComboBox()
        Me.cikisgirislokasyonları = New System.Windows.Forms.Label()
        Me.tarihi = New System.Windows.Forms.DateTimePicker()
        Me.giris = New System.Windows.Forms.ComboBox()
        Me.deposefklistesi = New System.Windows.Forms.Button()
        Me.TOPLAM = New System.Windows.Forms.Label()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.STOKID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bgrd = New System.Windows.Forms.DataGridView()
        Me.KDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.alatpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.kayit = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.yeni = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.deposefkfisi = New System.Windows.Forms.Label()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.WF = New System.ComponentModel.BackgroundWorker()
        Me.ustpanel.SuspendLayout()
        Me.anapanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.alatpanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'INDIRIM
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INDIRIM.DefaultCellStyle = DataGridViewCellStyle1
        Me.INDIRIM.Frozen = True
        Me.INDIRIM.HeaderText = "INDIRIM"
        Me.INDIRIM.Name = "INDIRIM"
        Me.INDIRIM.Width = 120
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
        'TUTAR
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N4"
        DataGridViewCellStyle10.NullValue = "0"
        Me.TUTAR.DefaultCellStyle = DataGridViewCellStyle10
        Me.TUTAR.Frozen = True
        Me.TUTAR.HeaderText = "TUTAR"
        Me.TUTAR.MaxInputLength = 26
        Me.TUTAR.Name = "TUTAR"
        Me.TUTAR.ReadOnly = True
        Me.TUTAR.Width = 140
        '
        'DAHILFIYAT
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        DataGridViewCellStyle2.NullValue = "0"
        Me.DAHILFIYAT.DefaultCellStyle = DataGridViewCellStyle2
        Me.DAHILFIYAT.Frozen = True
        Me.DAHILFIYAT.HeaderText = "DAHILFIYAT"
        Me.DAHILFIYAT.MaxInputLength = 20
        Me.DAHILFIYAT.Name = "DAHILFIYAT"
        Me.DAHILFIYAT.Width = 120
        '
        'FIYAT
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N4"
        DataGridViewCellStyle3.NullValue = "0"
        Me.FIYAT.DefaultCellStyle = DataGridViewCellStyle3
        Me.FIYAT.Frozen = True
        Me.FIYAT.HeaderText = "FIYAT"
        Me.FIYAT.MaxInputLength = 20
        Me.FIYAT.Name = "FIYAT"
        Me.FIYAT.Width = 120
        '
        'MIKTAR2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0"
        Me.MIKTAR2.DefaultCellStyle = DataGridViewCellStyle4
        Me.MIKTAR2.Frozen = True
        Me.MIKTAR2.HeaderText = "MIKTAR"
        Me.MIKTAR2.MaxInputLength = 20
        Me.MIKTAR2.Name = "MIKTAR2"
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
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 3
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 202.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Controls.Add(Me.tarihbelgeno, 0, 1)
        Me.ustpanel.Controls.Add(Me.cikis, 1, 0)
        Me.ustpanel.Controls.Add(Me.cikisgirislokasyonları, 0, 0)
        Me.ustpanel.Controls.Add(Me.tarihi, 1, 1)
        Me.ustpanel.Controls.Add(Me.giris, 2, 0)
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
        'cikis
        '
        Me.cikis.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cikis.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cikis.FormattingEnabled = True
        Me.cikis.Location = New System.Drawing.Point(203, 1)
        Me.cikis.Margin = New System.Windows.Forms.Padding(1)
        Me.cikis.Name = "cikis"
        Me.cikis.Size = New System.Drawing.Size(298, 35)
        Me.cikis.TabIndex = 0
        '
        'cikisgirislokasyonları
        '
        Me.cikisgirislokasyonları.AutoSize = True
        Me.cikisgirislokasyonları.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cikisgirislokasyonları.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cikisgirislokasyonları.Image = CType(resources.GetObject("cikisgirislokasyonları.Image"), System.Drawing.Image)
        Me.cikisgirislokasyonları.Location = New System.Drawing.Point(0, 0)
        Me.cikisgirislokasyonları.Margin = New System.Windows.Forms.Padding(0)
        Me.cikisgirislokasyonları.Name = "cikisgirislokasyonları"
        Me.cikisgirislokasyonları.Size = New System.Drawing.Size(202, 39)
        Me.cikisgirislokasyonları.TabIndex = 261
        Me.cikisgirislokasyonları.Text = "cikisgirislokasyonları"
        Me.cikisgirislokasyonları.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'giris
        '
        Me.giris.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.giris.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.giris.FormattingEnabled = True
        Me.giris.Location = New System.Drawing.Point(503, 1)
        Me.giris.Margin = New System.Windows.Forms.Padding(1)
        Me.giris.Name = "giris"
        Me.giris.Size = New System.Drawing.Size(298, 35)
        Me.giris.TabIndex = 263
        '
        'deposefklistesi
        '
        Me.deposefklistesi.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.deposefklistesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.deposefklistesi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.deposefklistesi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.deposefklistesi.ForeColor = System.Drawing.Color.White
        Me.deposefklistesi.Location = New System.Drawing.Point(0, 38)
        Me.deposefklistesi.Margin = New System.Windows.Forms.Padding(0)
        Me.deposefklistesi.Name = "deposefklistesi"
        Me.deposefklistesi.Size = New System.Drawing.Size(246, 48)
        Me.deposefklistesi.TabIndex = 10
        Me.deposefklistesi.Text = "sayım listesi"
        Me.deposefklistesi.UseVisualStyleBackColor = False
        '
        'TOPLAM
        '
        Me.TOPLAM.AutoSize = True
        Me.alatpanel.SetColumnSpan(Me.TOPLAM, 2)
        Me.TOPLAM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOPLAM.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TOPLAM.Location = New System.Drawing.Point(495, 0)
        Me.TOPLAM.Name = "TOPLAM"
        Me.TOPLAM.Size = New System.Drawing.Size(486, 38)
        Me.TOPLAM.TabIndex = 0
        Me.TOPLAM.Text = "0.00"
        Me.TOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 86.0!))
        Me.anapanel.Size = New System.Drawing.Size(984, 611)
        Me.anapanel.TabIndex = 263
        '
        'grd
        '
        Me.grd.AllowDrop = True
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID, Me.BARKOD, Me.ADI, Me.MIKTAR})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 118)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grd.Size = New System.Drawing.Size(984, 407)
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
        Me.BARKOD.MaxInputLength = 20
        Me.BARKOD.Name = "BARKOD"
        Me.BARKOD.Width = 130
        '
        'ADI
        '
        Me.ADI.Frozen = True
        Me.ADI.HeaderText = "adi"
        Me.ADI.MaxInputLength = 50
        Me.ADI.Name = "ADI"
        Me.ADI.Width = 300
        '
        'MIKTAR
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "0"
        Me.MIKTAR.DefaultCellStyle = DataGridViewCellStyle8
        Me.MIKTAR.Frozen = True
        Me.MIKTAR.HeaderText = "miktar"
        Me.MIKTAR.MaxInputLength = 20
        Me.MIKTAR.Name = "MIKTAR"
        '
        'bgrd
        '
        Me.bgrd.AllowDrop = True
        Me.bgrd.BackgroundColor = System.Drawing.Color.White
        Me.bgrd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.bgrd.ColumnHeadersHeight = 40
        Me.bgrd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID2, Me.BARKOD2, Me.ADI2, Me.BIRIM, Me.MIKTAR2, Me.FIYAT, Me.DAHILFIYAT, Me.TUTAR, Me.INDIRIM, Me.KDV})
        Me.bgrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bgrd.Location = New System.Drawing.Point(3, 528)
        Me.bgrd.Name = "bgrd"
        Me.bgrd.Size = New System.Drawing.Size(978, 1)
        Me.bgrd.TabIndex = 5
        Me.bgrd.Visible = False
        '
        'KDV
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = "0"
        Me.KDV.DefaultCellStyle = DataGridViewCellStyle5
        Me.KDV.HeaderText = "KDV"
        Me.KDV.Name = "KDV"
        Me.KDV.ReadOnly = True
        '
        'alatpanel
        '
        Me.alatpanel.ColumnCount = 4
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.alatpanel.Controls.Add(Me.deposefklistesi, 0, 1)
        Me.alatpanel.Controls.Add(Me.kayit, 3, 1)
        Me.alatpanel.Controls.Add(Me.sil, 2, 1)
        Me.alatpanel.Controls.Add(Me.yeni, 1, 1)
        Me.alatpanel.Controls.Add(Me.TOPLAM, 2, 0)
        Me.alatpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.alatpanel.Location = New System.Drawing.Point(0, 525)
        Me.alatpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.alatpanel.Name = "alatpanel"
        Me.alatpanel.RowCount = 2
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.alatpanel.Size = New System.Drawing.Size(984, 86)
        Me.alatpanel.TabIndex = 2
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.Location = New System.Drawing.Point(738, 38)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(246, 48)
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
        Me.sil.Location = New System.Drawing.Point(492, 38)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(246, 48)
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
        Me.yeni.Location = New System.Drawing.Point(246, 38)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(246, 48)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.deposefkfisi, 0, 0)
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
        'deposefkfisi
        '
        Me.deposefkfisi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.deposefkfisi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.deposefkfisi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.deposefkfisi.Image = CType(resources.GetObject("deposefkfisi.Image"), System.Drawing.Image)
        Me.deposefkfisi.Location = New System.Drawing.Point(0, 0)
        Me.deposefkfisi.Margin = New System.Windows.Forms.Padding(0)
        Me.deposefkfisi.Name = "deposefkfisi"
        Me.deposefkfisi.Size = New System.Drawing.Size(784, 40)
        Me.deposefkfisi.TabIndex = 7
        Me.deposefkfisi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        '
        'stokdeposefk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "stokdeposefk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.anapanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.alatpanel.ResumeLayout(False)
        Me.alatpanel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents INDIRIM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STOKID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DAHILFIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FIYAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIKTAR2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BIRIM As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tarihbelgeno As System.Windows.Forms.Label
    Friend WithEvents cikis As System.Windows.Forms.ComboBox
    Friend WithEvents cikisgirislokasyonları As System.Windows.Forms.Label
    Friend WithEvents tarihi As System.Windows.Forms.DateTimePicker
    Friend WithEvents deposefklistesi As System.Windows.Forms.Button
    Friend WithEvents TOPLAM As System.Windows.Forms.Label
    Friend WithEvents alatpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents bgrd As System.Windows.Forms.DataGridView
    Friend WithEvents KDV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents giris As System.Windows.Forms.ComboBox
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider
    Friend WithEvents STOKID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents deposefkfisi As System.Windows.Forms.Label
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker
End Class
