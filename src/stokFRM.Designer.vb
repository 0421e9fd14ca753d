<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokFRM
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokFRM))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.otomatikbarkodgrp = New System.Windows.Forms.GroupBox
        Me.sagtuspanel = New System.Windows.Forms.TableLayoutPanel
        Me.vazgec = New System.Windows.Forms.Button
        Me.trezitutarbarkoduver = New System.Windows.Forms.Button
        Me.treziadetkoduverbtn = New System.Windows.Forms.Button
        Me.siradakibarkodean8 = New System.Windows.Forms.Button
        Me.siradakibarkodean13 = New System.Windows.Forms.Button
        Me.trezitartimkoduverbtn = New System.Windows.Forms.Button
        Me.plukoduverbtn = New System.Windows.Forms.Button
        Me.anaGrp = New System.Windows.Forms.GroupBox
        Me.GRD = New System.Windows.Forms.DataGridView
        Me.import = New System.Windows.Forms.Button
        Me.departman = New System.Windows.Forms.ComboBox
        Me.acilisGrup = New System.Windows.Forms.GroupBox
        Me.acilisadet = New System.Windows.Forms.Label
        Me.miktar = New System.Windows.Forms.TextBox
        Me.lokasyonlar = New System.Windows.Forms.ComboBox
        Me.karmarji = New System.Windows.Forms.Label
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.kullanimsuresi = New System.Windows.Forms.Label
        Me.webcambtn = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.resim = New System.Windows.Forms.PictureBox
        Me.grpid = New System.Windows.Forms.TextBox
        Me.gurupsec = New System.Windows.Forms.Button
        Me.grp = New System.Windows.Forms.TextBox
        Me.stokadi = New System.Windows.Forms.TextBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.ID = New System.Windows.Forms.Label
        Me.adi = New System.Windows.Forms.Label
        Me.stokgrupadi = New System.Windows.Forms.Label
        Me.departmanadi = New System.Windows.Forms.Label
        Me.indirim = New System.Windows.Forms.Label
        Me.puan = New System.Windows.Forms.Label
        Me.idisi = New System.Windows.Forms.TextBox
        Me.bgrd = New System.Windows.Forms.DataGridView
        Me.butonGrup = New System.Windows.Forms.GroupBox
        Me.etiketyazBtn = New System.Windows.Forms.Button
        Me.yeni = New System.Windows.Forms.Button
        Me.sil = New System.Windows.Forms.Button
        Me.kayit = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cikarbtn = New System.Windows.Forms.Button
        Me.eklebtn = New System.Windows.Forms.Button
        Me.tumu = New System.Windows.Forms.ListBox
        Me.bizimkiler = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.STTS = New System.Windows.Forms.StatusStrip
        Me.satirx = New System.Windows.Forms.ToolStripStatusLabel
        Me.colonx = New System.Windows.Forms.ToolStripStatusLabel
        Me.aciklama = New System.Windows.Forms.TextBox
        Me.ER = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.STOKYOLLA = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.kapat = New System.Windows.Forms.Label
        Me.stokkart = New System.Windows.Forms.Label
        Me.WF = New System.ComponentModel.BackgroundWorker
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.otomatikbarkodgrp.SuspendLayout()
        Me.sagtuspanel.SuspendLayout()
        Me.anaGrp.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.acilisGrup.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.butonGrup.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.STTS.SuspendLayout()
        CType(Me.ER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 40)
        Me.TabControl1.Location = New System.Drawing.Point(0, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(885, 585)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.otomatikbarkodgrp)
        Me.TabPage1.Controls.Add(Me.anaGrp)
        Me.TabPage1.Controls.Add(Me.bgrd)
        Me.TabPage1.Controls.Add(Me.butonGrup)
        Me.TabPage1.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(877, 537)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Genel"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'otomatikbarkodgrp
        '
        Me.otomatikbarkodgrp.Controls.Add(Me.sagtuspanel)
        Me.otomatikbarkodgrp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.otomatikbarkodgrp.Location = New System.Drawing.Point(312, 196)
        Me.otomatikbarkodgrp.Name = "otomatikbarkodgrp"
        Me.otomatikbarkodgrp.Size = New System.Drawing.Size(308, 280)
        Me.otomatikbarkodgrp.TabIndex = 0
        Me.otomatikbarkodgrp.TabStop = False
        Me.otomatikbarkodgrp.Visible = False
        '
        'sagtuspanel
        '
        Me.sagtuspanel.ColumnCount = 1
        Me.sagtuspanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagtuspanel.Controls.Add(Me.vazgec, 0, 6)
        Me.sagtuspanel.Controls.Add(Me.trezitutarbarkoduver, 0, 5)
        Me.sagtuspanel.Controls.Add(Me.treziadetkoduverbtn, 0, 4)
        Me.sagtuspanel.Controls.Add(Me.siradakibarkodean8, 0, 3)
        Me.sagtuspanel.Controls.Add(Me.siradakibarkodean13, 0, 2)
        Me.sagtuspanel.Controls.Add(Me.trezitartimkoduverbtn, 0, 1)
        Me.sagtuspanel.Controls.Add(Me.plukoduverbtn, 0, 0)
        Me.sagtuspanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sagtuspanel.Location = New System.Drawing.Point(3, 17)
        Me.sagtuspanel.Margin = New System.Windows.Forms.Padding(0)
        Me.sagtuspanel.Name = "sagtuspanel"
        Me.sagtuspanel.RowCount = 7
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28531!))
        Me.sagtuspanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28816!))
        Me.sagtuspanel.Size = New System.Drawing.Size(302, 260)
        Me.sagtuspanel.TabIndex = 0
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.DodgerBlue
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(0, 222)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(302, 38)
        Me.vazgec.TabIndex = 0
        Me.vazgec.TabStop = False
        Me.vazgec.Text = "vazgec"
        Me.vazgec.UseVisualStyleBackColor = False
        '
        'trezitutarbarkoduver
        '
        Me.trezitutarbarkoduver.BackColor = System.Drawing.Color.DodgerBlue
        Me.trezitutarbarkoduver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trezitutarbarkoduver.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.trezitutarbarkoduver.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.trezitutarbarkoduver.ForeColor = System.Drawing.Color.White
        Me.trezitutarbarkoduver.Location = New System.Drawing.Point(0, 185)
        Me.trezitutarbarkoduver.Margin = New System.Windows.Forms.Padding(0)
        Me.trezitutarbarkoduver.Name = "trezitutarbarkoduver"
        Me.trezitutarbarkoduver.Size = New System.Drawing.Size(302, 37)
        Me.trezitutarbarkoduver.TabIndex = 1
        Me.trezitutarbarkoduver.TabStop = False
        Me.trezitutarbarkoduver.Text = "trezitutarbarkoduver"
        Me.trezitutarbarkoduver.UseVisualStyleBackColor = False
        '
        'treziadetkoduverbtn
        '
        Me.treziadetkoduverbtn.BackColor = System.Drawing.Color.DodgerBlue
        Me.treziadetkoduverbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treziadetkoduverbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.treziadetkoduverbtn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.treziadetkoduverbtn.ForeColor = System.Drawing.Color.White
        Me.treziadetkoduverbtn.Location = New System.Drawing.Point(0, 148)
        Me.treziadetkoduverbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.treziadetkoduverbtn.Name = "treziadetkoduverbtn"
        Me.treziadetkoduverbtn.Size = New System.Drawing.Size(302, 37)
        Me.treziadetkoduverbtn.TabIndex = 2
        Me.treziadetkoduverbtn.TabStop = False
        Me.treziadetkoduverbtn.Text = "treziadetkoduverbtn"
        Me.treziadetkoduverbtn.UseVisualStyleBackColor = False
        '
        'siradakibarkodean8
        '
        Me.siradakibarkodean8.BackColor = System.Drawing.Color.DodgerBlue
        Me.siradakibarkodean8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.siradakibarkodean8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.siradakibarkodean8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.siradakibarkodean8.ForeColor = System.Drawing.Color.White
        Me.siradakibarkodean8.Location = New System.Drawing.Point(0, 111)
        Me.siradakibarkodean8.Margin = New System.Windows.Forms.Padding(0)
        Me.siradakibarkodean8.Name = "siradakibarkodean8"
        Me.siradakibarkodean8.Size = New System.Drawing.Size(302, 37)
        Me.siradakibarkodean8.TabIndex = 3
        Me.siradakibarkodean8.TabStop = False
        Me.siradakibarkodean8.Text = "siradakibarkodean8"
        Me.siradakibarkodean8.UseVisualStyleBackColor = False
        '
        'siradakibarkodean13
        '
        Me.siradakibarkodean13.BackColor = System.Drawing.Color.DodgerBlue
        Me.siradakibarkodean13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.siradakibarkodean13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.siradakibarkodean13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.siradakibarkodean13.ForeColor = System.Drawing.Color.White
        Me.siradakibarkodean13.Location = New System.Drawing.Point(0, 74)
        Me.siradakibarkodean13.Margin = New System.Windows.Forms.Padding(0)
        Me.siradakibarkodean13.Name = "siradakibarkodean13"
        Me.siradakibarkodean13.Size = New System.Drawing.Size(302, 37)
        Me.siradakibarkodean13.TabIndex = 4
        Me.siradakibarkodean13.TabStop = False
        Me.siradakibarkodean13.Text = "siradakibarkodean13"
        Me.siradakibarkodean13.UseVisualStyleBackColor = False
        '
        'trezitartimkoduverbtn
        '
        Me.trezitartimkoduverbtn.BackColor = System.Drawing.Color.DodgerBlue
        Me.trezitartimkoduverbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trezitartimkoduverbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.trezitartimkoduverbtn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.trezitartimkoduverbtn.ForeColor = System.Drawing.Color.White
        Me.trezitartimkoduverbtn.Location = New System.Drawing.Point(0, 37)
        Me.trezitartimkoduverbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.trezitartimkoduverbtn.Name = "trezitartimkoduverbtn"
        Me.trezitartimkoduverbtn.Size = New System.Drawing.Size(302, 37)
        Me.trezitartimkoduverbtn.TabIndex = 5
        Me.trezitartimkoduverbtn.TabStop = False
        Me.trezitartimkoduverbtn.Text = "trezitartimkoduverbtn"
        Me.trezitartimkoduverbtn.UseVisualStyleBackColor = False
        '
        'plukoduverbtn
        '
        Me.plukoduverbtn.BackColor = System.Drawing.Color.DodgerBlue
        Me.plukoduverbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.plukoduverbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.plukoduverbtn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.plukoduverbtn.ForeColor = System.Drawing.Color.White
        Me.plukoduverbtn.Location = New System.Drawing.Point(0, 0)
        Me.plukoduverbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.plukoduverbtn.Name = "plukoduverbtn"
        Me.plukoduverbtn.Size = New System.Drawing.Size(302, 37)
        Me.plukoduverbtn.TabIndex = 6
        Me.plukoduverbtn.TabStop = False
        Me.plukoduverbtn.Text = "plukoduverbtn"
        Me.plukoduverbtn.UseVisualStyleBackColor = False
        '
        'anaGrp
        '
        Me.anaGrp.BackColor = System.Drawing.Color.White
        Me.anaGrp.Controls.Add(Me.GRD)
        Me.anaGrp.Controls.Add(Me.import)
        Me.anaGrp.Controls.Add(Me.departman)
        Me.anaGrp.Controls.Add(Me.acilisGrup)
        Me.anaGrp.Controls.Add(Me.karmarji)
        Me.anaGrp.Controls.Add(Me.NumericUpDown4)
        Me.anaGrp.Controls.Add(Me.NumericUpDown3)
        Me.anaGrp.Controls.Add(Me.NumericUpDown2)
        Me.anaGrp.Controls.Add(Me.kullanimsuresi)
        Me.anaGrp.Controls.Add(Me.webcambtn)
        Me.anaGrp.Controls.Add(Me.TextBox1)
        Me.anaGrp.Controls.Add(Me.resim)
        Me.anaGrp.Controls.Add(Me.grpid)
        Me.anaGrp.Controls.Add(Me.gurupsec)
        Me.anaGrp.Controls.Add(Me.grp)
        Me.anaGrp.Controls.Add(Me.stokadi)
        Me.anaGrp.Controls.Add(Me.NumericUpDown1)
        Me.anaGrp.Controls.Add(Me.ID)
        Me.anaGrp.Controls.Add(Me.adi)
        Me.anaGrp.Controls.Add(Me.stokgrupadi)
        Me.anaGrp.Controls.Add(Me.departmanadi)
        Me.anaGrp.Controls.Add(Me.indirim)
        Me.anaGrp.Controls.Add(Me.puan)
        Me.anaGrp.Controls.Add(Me.idisi)
        Me.anaGrp.Location = New System.Drawing.Point(-6, -8)
        Me.anaGrp.Name = "anaGrp"
        Me.anaGrp.Size = New System.Drawing.Size(882, 278)
        Me.anaGrp.TabIndex = 1
        Me.anaGrp.TabStop = False
        '
        'GRD
        '
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GRD.Location = New System.Drawing.Point(757, 135)
        Me.GRD.Name = "GRD"
        Me.GRD.Size = New System.Drawing.Size(119, 40)
        Me.GRD.TabIndex = 23
        Me.GRD.Visible = False
        '
        'import
        '
        Me.import.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.import.Location = New System.Drawing.Point(757, 181)
        Me.import.Name = "import"
        Me.import.Size = New System.Drawing.Size(120, 40)
        Me.import.TabIndex = 22
        Me.import.Text = "İmport"
        Me.import.UseVisualStyleBackColor = True
        Me.import.Visible = False
        '
        'departman
        '
        Me.departman.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.departman.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.departman.FormattingEnabled = True
        Me.departman.Location = New System.Drawing.Point(212, 87)
        Me.departman.Name = "departman"
        Me.departman.Size = New System.Drawing.Size(336, 32)
        Me.departman.TabIndex = 3
        Me.departman.Tag = "DEPARTMANID"
        '
        'acilisGrup
        '
        Me.acilisGrup.Controls.Add(Me.acilisadet)
        Me.acilisGrup.Controls.Add(Me.miktar)
        Me.acilisGrup.Controls.Add(Me.lokasyonlar)
        Me.acilisGrup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.acilisGrup.Location = New System.Drawing.Point(318, 118)
        Me.acilisGrup.Name = "acilisGrup"
        Me.acilisGrup.Size = New System.Drawing.Size(230, 83)
        Me.acilisGrup.TabIndex = 1
        Me.acilisGrup.TabStop = False
        '
        'acilisadet
        '
        Me.acilisadet.AutoSize = True
        Me.acilisadet.ForeColor = System.Drawing.Color.Silver
        Me.acilisadet.Location = New System.Drawing.Point(11, 55)
        Me.acilisadet.Name = "acilisadet"
        Me.acilisadet.Size = New System.Drawing.Size(65, 15)
        Me.acilisadet.TabIndex = 0
        Me.acilisadet.Text = "Acılış Adeti"
        '
        'miktar
        '
        Me.miktar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.miktar.ForeColor = System.Drawing.Color.Black
        Me.miktar.Location = New System.Drawing.Point(5, 45)
        Me.miktar.Name = "miktar"
        Me.miktar.Size = New System.Drawing.Size(220, 35)
        Me.miktar.TabIndex = 15
        Me.miktar.Tag = ""
        Me.miktar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lokasyonlar
        '
        Me.lokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lokasyonlar.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyonlar.FormattingEnabled = True
        Me.lokasyonlar.Location = New System.Drawing.Point(5, 10)
        Me.lokasyonlar.Name = "lokasyonlar"
        Me.lokasyonlar.Size = New System.Drawing.Size(221, 32)
        Me.lokasyonlar.TabIndex = 14
        Me.lokasyonlar.Tag = ""
        '
        'karmarji
        '
        Me.karmarji.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.karmarji.Image = CType(resources.GetObject("karmarji.Image"), System.Drawing.Image)
        Me.karmarji.Location = New System.Drawing.Point(8, 237)
        Me.karmarji.Name = "karmarji"
        Me.karmarji.Size = New System.Drawing.Size(200, 40)
        Me.karmarji.TabIndex = 2
        Me.karmarji.Text = "karmarji"
        Me.karmarji.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown4.Location = New System.Drawing.Point(212, 239)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(100, 35)
        Me.NumericUpDown4.TabIndex = 7
        Me.NumericUpDown4.Tag = "KAR"
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(212, 124)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(100, 35)
        Me.NumericUpDown3.TabIndex = 4
        Me.NumericUpDown3.Tag = "INDIRIM"
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(212, 200)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(100, 35)
        Me.NumericUpDown2.TabIndex = 6
        Me.NumericUpDown2.Tag = "KULLANIMSURESI"
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'kullanimsuresi
        '
        Me.kullanimsuresi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kullanimsuresi.Image = CType(resources.GetObject("kullanimsuresi.Image"), System.Drawing.Image)
        Me.kullanimsuresi.Location = New System.Drawing.Point(8, 197)
        Me.kullanimsuresi.Name = "kullanimsuresi"
        Me.kullanimsuresi.Size = New System.Drawing.Size(200, 40)
        Me.kullanimsuresi.TabIndex = 6
        Me.kullanimsuresi.Text = "kullanimsuresi"
        Me.kullanimsuresi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'webcambtn
        '
        Me.webcambtn.BackColor = System.Drawing.Color.DimGray
        Me.webcambtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.webcambtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.webcambtn.ForeColor = System.Drawing.Color.White
        Me.webcambtn.Location = New System.Drawing.Point(646, 47)
        Me.webcambtn.Name = "webcambtn"
        Me.webcambtn.Size = New System.Drawing.Size(109, 37)
        Me.webcambtn.TabIndex = 13
        Me.webcambtn.Text = "Grup Seç"
        Me.webcambtn.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(550, 93)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(74, 21)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.Tag = "RESIM"
        Me.TextBox1.Visible = False
        '
        'resim
        '
        Me.resim.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.resim.InitialImage = Nothing
        Me.resim.Location = New System.Drawing.Point(757, 9)
        Me.resim.Name = "resim"
        Me.resim.Size = New System.Drawing.Size(122, 120)
        Me.resim.TabIndex = 9
        Me.resim.TabStop = False
        '
        'grpid
        '
        Me.grpid.Location = New System.Drawing.Point(581, 159)
        Me.grpid.Name = "grpid"
        Me.grpid.Size = New System.Drawing.Size(42, 21)
        Me.grpid.TabIndex = 10
        Me.grpid.Tag = "STOKGRUPID"
        Me.grpid.Visible = False
        '
        'gurupsec
        '
        Me.gurupsec.BackColor = System.Drawing.Color.DimGray
        Me.gurupsec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gurupsec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gurupsec.ForeColor = System.Drawing.Color.White
        Me.gurupsec.Location = New System.Drawing.Point(550, 47)
        Me.gurupsec.Name = "gurupsec"
        Me.gurupsec.Size = New System.Drawing.Size(96, 37)
        Me.gurupsec.TabIndex = 2
        Me.gurupsec.Text = "Grup Seç"
        Me.gurupsec.UseVisualStyleBackColor = False
        '
        'grp
        '
        Me.grp.Enabled = False
        Me.grp.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.grp.Location = New System.Drawing.Point(212, 48)
        Me.grp.Name = "grp"
        Me.grp.Size = New System.Drawing.Size(336, 35)
        Me.grp.TabIndex = 1
        Me.grp.Tag = ""
        '
        'stokadi
        '
        Me.stokadi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokadi.Location = New System.Drawing.Point(212, 9)
        Me.stokadi.Name = "stokadi"
        Me.stokadi.Size = New System.Drawing.Size(542, 35)
        Me.stokadi.TabIndex = 0
        Me.stokadi.Tag = "ADI"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(212, 162)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(100, 35)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.Tag = "PUAN"
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ID
        '
        Me.ID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ID.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ID.Location = New System.Drawing.Point(584, 118)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(42, 23)
        Me.ID.TabIndex = 15
        Me.ID.Text = "ID"
        Me.ID.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ID.Visible = False
        '
        'adi
        '
        Me.adi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adi.Image = CType(resources.GetObject("adi.Image"), System.Drawing.Image)
        Me.adi.Location = New System.Drawing.Point(8, 7)
        Me.adi.Name = "adi"
        Me.adi.Size = New System.Drawing.Size(200, 40)
        Me.adi.TabIndex = 16
        Me.adi.Text = "adi"
        Me.adi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stokgrupadi
        '
        Me.stokgrupadi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokgrupadi.Image = CType(resources.GetObject("stokgrupadi.Image"), System.Drawing.Image)
        Me.stokgrupadi.Location = New System.Drawing.Point(8, 45)
        Me.stokgrupadi.Name = "stokgrupadi"
        Me.stokgrupadi.Size = New System.Drawing.Size(200, 40)
        Me.stokgrupadi.TabIndex = 17
        Me.stokgrupadi.Text = "STOKGRUPID"
        Me.stokgrupadi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'departmanadi
        '
        Me.departmanadi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.departmanadi.Image = CType(resources.GetObject("departmanadi.Image"), System.Drawing.Image)
        Me.departmanadi.Location = New System.Drawing.Point(8, 83)
        Me.departmanadi.Name = "departmanadi"
        Me.departmanadi.Size = New System.Drawing.Size(200, 40)
        Me.departmanadi.TabIndex = 18
        Me.departmanadi.Tag = ""
        Me.departmanadi.Text = "DEPARTMANID"
        Me.departmanadi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'indirim
        '
        Me.indirim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.indirim.Image = CType(resources.GetObject("indirim.Image"), System.Drawing.Image)
        Me.indirim.Location = New System.Drawing.Point(8, 121)
        Me.indirim.Name = "indirim"
        Me.indirim.Size = New System.Drawing.Size(200, 40)
        Me.indirim.TabIndex = 19
        Me.indirim.Text = "INDIRIM"
        Me.indirim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'puan
        '
        Me.puan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.puan.Image = CType(resources.GetObject("puan.Image"), System.Drawing.Image)
        Me.puan.Location = New System.Drawing.Point(8, 159)
        Me.puan.Name = "puan"
        Me.puan.Size = New System.Drawing.Size(200, 40)
        Me.puan.TabIndex = 20
        Me.puan.Text = "PUAN"
        Me.puan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'idisi
        '
        Me.idisi.Enabled = False
        Me.idisi.Location = New System.Drawing.Point(550, 120)
        Me.idisi.Name = "idisi"
        Me.idisi.Size = New System.Drawing.Size(28, 21)
        Me.idisi.TabIndex = 21
        Me.idisi.Tag = "ID"
        Me.idisi.Visible = False
        '
        'bgrd
        '
        Me.bgrd.AllowUserToAddRows = False
        Me.bgrd.BackgroundColor = System.Drawing.Color.White
        Me.bgrd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.bgrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.bgrd.Location = New System.Drawing.Point(3, 270)
        Me.bgrd.Name = "bgrd"
        Me.bgrd.Size = New System.Drawing.Size(873, 215)
        Me.bgrd.TabIndex = 2
        '
        'butonGrup
        '
        Me.butonGrup.Controls.Add(Me.etiketyazBtn)
        Me.butonGrup.Controls.Add(Me.yeni)
        Me.butonGrup.Controls.Add(Me.sil)
        Me.butonGrup.Controls.Add(Me.kayit)
        Me.butonGrup.Location = New System.Drawing.Point(3, 483)
        Me.butonGrup.Name = "butonGrup"
        Me.butonGrup.Size = New System.Drawing.Size(870, 50)
        Me.butonGrup.TabIndex = 3
        Me.butonGrup.TabStop = False
        '
        'etiketyazBtn
        '
        Me.etiketyazBtn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.etiketyazBtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.etiketyazBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.etiketyazBtn.Location = New System.Drawing.Point(304, 9)
        Me.etiketyazBtn.Name = "etiketyazBtn"
        Me.etiketyazBtn.Size = New System.Drawing.Size(140, 40)
        Me.etiketyazBtn.TabIndex = 8
        Me.etiketyazBtn.Text = "Button3"
        Me.etiketyazBtn.UseVisualStyleBackColor = True
        '
        'yeni
        '
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.yeni.Location = New System.Drawing.Point(444, 9)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(140, 40)
        Me.yeni.TabIndex = 9
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = True
        '
        'sil
        '
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.sil.Location = New System.Drawing.Point(584, 9)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(140, 40)
        Me.sil.TabIndex = 10
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = True
        '
        'kayit
        '
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kayit.Location = New System.Drawing.Point(724, 9)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(144, 40)
        Me.kayit.TabIndex = 11
        Me.kayit.Text = "kaydet"
        Me.kayit.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cikarbtn)
        Me.TabPage2.Controls.Add(Me.eklebtn)
        Me.TabPage2.Controls.Add(Me.tumu)
        Me.TabPage2.Controls.Add(Me.bizimkiler)
        Me.TabPage2.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(877, 537)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Yemek Notları"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cikarbtn
        '
        Me.cikarbtn.BackColor = System.Drawing.Color.White
        Me.cikarbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cikarbtn.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cikarbtn.ForeColor = System.Drawing.Color.White
        Me.cikarbtn.Image = CType(resources.GetObject("cikarbtn.Image"), System.Drawing.Image)
        Me.cikarbtn.Location = New System.Drawing.Point(407, 82)
        Me.cikarbtn.Name = "cikarbtn"
        Me.cikarbtn.Size = New System.Drawing.Size(55, 74)
        Me.cikarbtn.TabIndex = 0
        Me.cikarbtn.TabStop = False
        Me.cikarbtn.UseVisualStyleBackColor = False
        '
        'eklebtn
        '
        Me.eklebtn.BackColor = System.Drawing.Color.White
        Me.eklebtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eklebtn.Font = New System.Drawing.Font("Arial Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.eklebtn.ForeColor = System.Drawing.Color.White
        Me.eklebtn.Image = CType(resources.GetObject("eklebtn.Image"), System.Drawing.Image)
        Me.eklebtn.Location = New System.Drawing.Point(407, 5)
        Me.eklebtn.Name = "eklebtn"
        Me.eklebtn.Size = New System.Drawing.Size(55, 74)
        Me.eklebtn.TabIndex = 1
        Me.eklebtn.TabStop = False
        Me.eklebtn.UseVisualStyleBackColor = False
        '
        'tumu
        '
        Me.tumu.AllowDrop = True
        Me.tumu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tumu.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tumu.FormattingEnabled = True
        Me.tumu.ItemHeight = 29
        Me.tumu.Location = New System.Drawing.Point(467, 2)
        Me.tumu.Name = "tumu"
        Me.tumu.Size = New System.Drawing.Size(401, 493)
        Me.tumu.TabIndex = 2
        Me.tumu.TabStop = False
        '
        'bizimkiler
        '
        Me.bizimkiler.AllowDrop = True
        Me.bizimkiler.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.bizimkiler.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.bizimkiler.FormattingEnabled = True
        Me.bizimkiler.ItemHeight = 29
        Me.bizimkiler.Location = New System.Drawing.Point(1, 2)
        Me.bizimkiler.Name = "bizimkiler"
        Me.bizimkiler.Size = New System.Drawing.Size(401, 493)
        Me.bizimkiler.TabIndex = 3
        Me.bizimkiler.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.STTS)
        Me.TabPage3.Controls.Add(Me.aciklama)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(877, 537)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Açıklama"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'STTS
        '
        Me.STTS.BackColor = System.Drawing.Color.White
        Me.STTS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.satirx, Me.colonx})
        Me.STTS.Location = New System.Drawing.Point(3, 512)
        Me.STTS.Name = "STTS"
        Me.STTS.Size = New System.Drawing.Size(871, 22)
        Me.STTS.TabIndex = 0
        Me.STTS.Text = "StatusStrip1"
        '
        'satirx
        '
        Me.satirx.Name = "satirx"
        Me.satirx.Size = New System.Drawing.Size(13, 17)
        Me.satirx.Text = "0"
        '
        'colonx
        '
        Me.colonx.Name = "colonx"
        Me.colonx.Size = New System.Drawing.Size(13, 17)
        Me.colonx.Text = "0"
        '
        'aciklama
        '
        Me.aciklama.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.aciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aciklama.Location = New System.Drawing.Point(3, 3)
        Me.aciklama.MaxLength = 150
        Me.aciklama.Multiline = True
        Me.aciklama.Name = "aciklama"
        Me.aciklama.Size = New System.Drawing.Size(871, 531)
        Me.aciklama.TabIndex = 1
        Me.aciklama.TabStop = False
        '
        'ER
        '
        Me.ER.ContainerControl = Me
        Me.ER.RightToLeft = True
        '
        'STOKYOLLA
        '
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.stokkart, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(879, 40)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(679, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 2
        Me.kapat.Text = "Label1"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokkart
        '
        Me.stokkart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.stokkart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stokkart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokkart.Image = CType(resources.GetObject("stokkart.Image"), System.Drawing.Image)
        Me.stokkart.Location = New System.Drawing.Point(0, 0)
        Me.stokkart.Margin = New System.Windows.Forms.Padding(0)
        Me.stokkart.Name = "stokkart"
        Me.stokkart.Size = New System.Drawing.Size(679, 40)
        Me.stokkart.TabIndex = 1
        Me.stokkart.Text = "stokkart"
        Me.stokkart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WF
        '
        '
        'stokFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(879, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "stokFRM"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.otomatikbarkodgrp.ResumeLayout(False)
        Me.sagtuspanel.ResumeLayout(False)
        Me.anaGrp.ResumeLayout(False)
        Me.anaGrp.PerformLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.acilisGrup.ResumeLayout(False)
        Me.acilisGrup.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bgrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.butonGrup.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.STTS.ResumeLayout(False)
        Me.STTS.PerformLayout()
        CType(Me.ER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents anaGrp As System.Windows.Forms.GroupBox
    Friend WithEvents grpid As System.Windows.Forms.TextBox
    Friend WithEvents gurupsec As System.Windows.Forms.Button
    Friend WithEvents grp As System.Windows.Forms.TextBox
    Friend WithEvents departman As System.Windows.Forms.ComboBox
    Friend WithEvents stokadi As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ID As System.Windows.Forms.Label
    Friend WithEvents adi As System.Windows.Forms.Label
    Friend WithEvents stokgrupadi As System.Windows.Forms.Label
    Friend WithEvents departmanadi As System.Windows.Forms.Label
    Friend WithEvents indirim As System.Windows.Forms.Label
    Friend WithEvents puan As System.Windows.Forms.Label
    Friend WithEvents idisi As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tumu As System.Windows.Forms.ListBox
    Friend WithEvents bizimkiler As System.Windows.Forms.ListBox
    Friend WithEvents cikarbtn As System.Windows.Forms.Button
    Friend WithEvents eklebtn As System.Windows.Forms.Button
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents bgrd As System.Windows.Forms.DataGridView
    Friend WithEvents resim As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents webcambtn As System.Windows.Forms.Button
    Friend WithEvents ER As System.Windows.Forms.ErrorProvider
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents aciklama As System.Windows.Forms.TextBox
    Friend WithEvents STTS As System.Windows.Forms.StatusStrip
    Friend WithEvents satirx As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents colonx As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents kullanimsuresi As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents butonGrup As System.Windows.Forms.GroupBox
    Friend WithEvents karmarji As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents otomatikbarkodgrp As System.Windows.Forms.GroupBox
    Friend WithEvents plukoduverbtn As System.Windows.Forms.Button
    Friend WithEvents sagtuspanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents trezitutarbarkoduver As System.Windows.Forms.Button
    Friend WithEvents treziadetkoduverbtn As System.Windows.Forms.Button
    Friend WithEvents siradakibarkodean8 As System.Windows.Forms.Button
    Friend WithEvents siradakibarkodean13 As System.Windows.Forms.Button
    Friend WithEvents trezitartimkoduverbtn As System.Windows.Forms.Button
    Friend WithEvents etiketyazBtn As System.Windows.Forms.Button
    Friend WithEvents acilisGrup As System.Windows.Forms.GroupBox
    Friend WithEvents miktar As System.Windows.Forms.TextBox
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents acilisadet As System.Windows.Forms.Label
    Friend WithEvents STOKYOLLA As System.ComponentModel.BackgroundWorker
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents stokkart As System.Windows.Forms.Label
    Friend WithEvents import As System.Windows.Forms.Button
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker
End Class
