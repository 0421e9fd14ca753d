<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class giris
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
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend7 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend8 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea9 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend9 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(giris))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.pos = New System.Windows.Forms.Button()
        Me.satidCart = New System.Windows.Forms.TableLayoutPanel()
        Me.cikispnl = New System.Windows.Forms.TableLayoutPanel()
        Me.cikispanel = New System.Windows.Forms.TableLayoutPanel()
        Me.cikis = New System.Windows.Forms.Button()
        Me.yedeklecik = New System.Windows.Forms.Button()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.zparpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.raporlar = New System.Windows.Forms.Button()
        Me.stokenvanterbtn = New System.Windows.Forms.Button()
        Me.satiselemaniBtn = New System.Windows.Forms.Button()
        Me.karanaliz = New System.Windows.Forms.TableLayoutPanel()
        Me.karraporu = New System.Windows.Forms.Button()
        Me.analiz = New System.Windows.Forms.Button()
        Me.satilmayanpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.gundurodemeyapmayancarilerBTN = New System.Windows.Forms.Button()
        Me.gundurSatilayanlar = New System.Windows.Forms.Button()
        Me.teraziayar = New System.Windows.Forms.TableLayoutPanel()
        Me.terazi = New System.Windows.Forms.Button()
        Me.ayarlarbtn = New System.Windows.Forms.Button()
        Me.grupencok = New System.Windows.Forms.TableLayoutPanel()
        Me.kurlarbtn = New System.Windows.Forms.Button()
        Me.etiket = New System.Windows.Forms.Button()
        Me.cariStok = New System.Windows.Forms.TableLayoutPanel()
        Me.kartlar = New System.Windows.Forms.Button()
        Me.stok = New System.Windows.Forms.Button()
        Me.kasadefteriPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.iptaller = New System.Windows.Forms.Button()
        Me.grubagoresatis = New System.Windows.Forms.Button()
        Me.encoksatilanlarBTN = New System.Windows.Forms.Button()
        Me.rezvelistepanel = New System.Windows.Forms.TableLayoutPanel()
        Me.rezervasyonliste = New System.Windows.Forms.Button()
        Me.rezervasyon = New System.Windows.Forms.Button()
        Me.masaPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.servis = New System.Windows.Forms.Button()
        Me.kasadefteriBtn = New System.Windows.Forms.Button()
        Me.hiziliodeme = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rsm = New System.Windows.Forms.PictureBox()
        Me.kullanici = New System.Windows.Forms.TableLayoutPanel()
        Me.kllnc = New System.Windows.Forms.Label()
        Me.gun = New System.Windows.Forms.Label()
        Me.AxCIDv51 = New Axcidv5callerid.AxCIDv5()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.mWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.mWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.resimleri_indir = New System.ComponentModel.BackgroundWorker()
        Me.sabitleriOku = New System.ComponentModel.BackgroundWorker()
        Me.yazici = New System.ComponentModel.BackgroundWorker()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.anapanel.SuspendLayout()
        Me.satidCart.SuspendLayout()
        Me.cikispnl.SuspendLayout()
        Me.cikispanel.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zparpanel.SuspendLayout()
        Me.karanaliz.SuspendLayout()
        Me.satilmayanpanel.SuspendLayout()
        Me.teraziayar.SuspendLayout()
        Me.grupencok.SuspendLayout()
        Me.cariStok.SuspendLayout()
        Me.kasadefteriPanel.SuspendLayout()
        Me.rezvelistepanel.SuspendLayout()
        Me.masaPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.rsm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kullanici.SuspendLayout()
        CType(Me.AxCIDv51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.BackColor = System.Drawing.Color.White
        Me.anapanel.ColumnCount = 3
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.anapanel.Controls.Add(Me.pos, 0, 1)
        Me.anapanel.Controls.Add(Me.satidCart, 0, 3)
        Me.anapanel.Controls.Add(Me.zparpanel, 2, 1)
        Me.anapanel.Controls.Add(Me.satilmayanpanel, 2, 2)
        Me.anapanel.Controls.Add(Me.cariStok, 0, 2)
        Me.anapanel.Controls.Add(Me.kasadefteriPanel, 1, 2)
        Me.anapanel.Controls.Add(Me.masaPanel, 1, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 2, 0)
        Me.anapanel.Controls.Add(Me.Label1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33332!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.anapanel.Size = New System.Drawing.Size(805, 458)
        Me.anapanel.TabIndex = 40
        '
        'pos
        '
        Me.pos.BackColor = System.Drawing.Color.Crimson
        Me.pos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.pos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pos.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.pos.ForeColor = System.Drawing.Color.White
        Me.pos.Image = CType(resources.GetObject("pos.Image"), System.Drawing.Image)
        Me.pos.Location = New System.Drawing.Point(1, 61)
        Me.pos.Margin = New System.Windows.Forms.Padding(1)
        Me.pos.Name = "pos"
        Me.pos.Size = New System.Drawing.Size(266, 130)
        Me.pos.TabIndex = 0
        Me.pos.Tag = "pos"
        Me.pos.Text = "Pos"
        Me.pos.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.pos.UseVisualStyleBackColor = False
        '
        'satidCart
        '
        Me.satidCart.ColumnCount = 4
        Me.anapanel.SetColumnSpan(Me.satidCart, 3)
        Me.satidCart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.satidCart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.satidCart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.5!))
        Me.satidCart.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.satidCart.Controls.Add(Me.cikispnl, 3, 0)
        Me.satidCart.Controls.Add(Me.Chart2, 2, 0)
        Me.satidCart.Controls.Add(Me.Chart1, 1, 0)
        Me.satidCart.Controls.Add(Me.Chart3, 0, 0)
        Me.satidCart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.satidCart.Location = New System.Drawing.Point(1, 325)
        Me.satidCart.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.satidCart.Name = "satidCart"
        Me.satidCart.RowCount = 1
        Me.satidCart.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.satidCart.Size = New System.Drawing.Size(803, 131)
        Me.satidCart.TabIndex = 14
        '
        'cikispnl
        '
        Me.cikispnl.ColumnCount = 1
        Me.cikispnl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cikispnl.Controls.Add(Me.cikispanel, 0, 0)
        Me.cikispnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cikispnl.Location = New System.Drawing.Point(681, 0)
        Me.cikispnl.Margin = New System.Windows.Forms.Padding(0)
        Me.cikispnl.Name = "cikispnl"
        Me.cikispnl.RowCount = 1
        Me.cikispnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cikispnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 131.0!))
        Me.cikispnl.Size = New System.Drawing.Size(122, 131)
        Me.cikispnl.TabIndex = 19
        '
        'cikispanel
        '
        Me.cikispanel.ColumnCount = 1
        Me.cikispanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cikispanel.Controls.Add(Me.cikis, 0, 1)
        Me.cikispanel.Controls.Add(Me.yedeklecik, 0, 0)
        Me.cikispanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cikispanel.Location = New System.Drawing.Point(0, 0)
        Me.cikispanel.Margin = New System.Windows.Forms.Padding(0)
        Me.cikispanel.Name = "cikispanel"
        Me.cikispanel.RowCount = 2
        Me.cikispanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cikispanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cikispanel.Size = New System.Drawing.Size(122, 131)
        Me.cikispanel.TabIndex = 0
        '
        'cikis
        '
        Me.cikis.BackColor = System.Drawing.Color.Red
        Me.cikis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cikis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cikis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.cikis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cikis.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cikis.ForeColor = System.Drawing.Color.White
        Me.cikis.Image = CType(resources.GetObject("cikis.Image"), System.Drawing.Image)
        Me.cikis.Location = New System.Drawing.Point(1, 65)
        Me.cikis.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.cikis.Name = "cikis"
        Me.cikis.Size = New System.Drawing.Size(120, 65)
        Me.cikis.TabIndex = 22
        Me.cikis.TabStop = False
        Me.cikis.Text = "Çıkış"
        Me.cikis.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cikis.UseVisualStyleBackColor = False
        '
        'yedeklecik
        '
        Me.yedeklecik.BackColor = System.Drawing.Color.ForestGreen
        Me.yedeklecik.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.yedeklecik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yedeklecik.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.yedeklecik.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yedeklecik.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yedeklecik.ForeColor = System.Drawing.Color.White
        Me.yedeklecik.Image = CType(resources.GetObject("yedeklecik.Image"), System.Drawing.Image)
        Me.yedeklecik.Location = New System.Drawing.Point(1, 0)
        Me.yedeklecik.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.yedeklecik.Name = "yedeklecik"
        Me.yedeklecik.Size = New System.Drawing.Size(120, 64)
        Me.yedeklecik.TabIndex = 23
        Me.yedeklecik.TabStop = False
        Me.yedeklecik.Text = "Çıkış"
        Me.yedeklecik.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.yedeklecik.UseVisualStyleBackColor = False
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.Red
        Me.Chart2.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart2.BackSecondaryColor = System.Drawing.Color.Red
        ChartArea7.BackSecondaryColor = System.Drawing.Color.Indigo
        ChartArea7.BorderColor = System.Drawing.Color.White
        ChartArea7.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea7)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend7.BackColor = System.Drawing.Color.Indigo
        Legend7.Enabled = False
        Legend7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend7.ForeColor = System.Drawing.Color.White
        Legend7.IsTextAutoFit = False
        Legend7.Name = "Legend1"
        Legend7.TitleBackColor = System.Drawing.Color.Indigo
        Legend7.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend7.TitleForeColor = System.Drawing.Color.White
        Me.Chart2.Legends.Add(Legend7)
        Me.Chart2.Location = New System.Drawing.Point(503, 1)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series7.ChartArea = "ChartArea1"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Series7.IsVisibleInLegend = False
        Series7.LabelForeColor = System.Drawing.Color.White
        Series7.Legend = "Legend1"
        Series7.MarkerColor = System.Drawing.Color.Indigo
        Series7.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series7.Name = "Series1"
        Series7.YValuesPerPoint = 2
        Me.Chart2.Series.Add(Series7)
        Me.Chart2.Size = New System.Drawing.Size(176, 128)
        Me.Chart2.TabIndex = 18
        Me.Chart2.TabStop = False
        Me.Chart2.Text = "Chart2"
        Me.Chart2.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.SystemDefault
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.Red
        Me.Chart1.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart1.BackSecondaryColor = System.Drawing.Color.Red
        ChartArea8.BackSecondaryColor = System.Drawing.Color.Indigo
        ChartArea8.BorderColor = System.Drawing.Color.White
        ChartArea8.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea8)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend8.BackColor = System.Drawing.Color.Indigo
        Legend8.Enabled = False
        Legend8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend8.ForeColor = System.Drawing.Color.White
        Legend8.IsTextAutoFit = False
        Legend8.Name = "Legend1"
        Legend8.TitleBackColor = System.Drawing.Color.Indigo
        Legend8.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend8.TitleForeColor = System.Drawing.Color.White
        Me.Chart1.Legends.Add(Legend8)
        Me.Chart1.Location = New System.Drawing.Point(323, 1)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series8.ChartArea = "ChartArea1"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Series8.IsVisibleInLegend = False
        Series8.LabelForeColor = System.Drawing.Color.White
        Series8.Legend = "Legend1"
        Series8.MarkerColor = System.Drawing.Color.Indigo
        Series8.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series8.Name = "Series1"
        Series8.YValuesPerPoint = 2
        Me.Chart1.Series.Add(Series8)
        Me.Chart1.Size = New System.Drawing.Size(176, 128)
        Me.Chart1.TabIndex = 17
        Me.Chart1.TabStop = False
        Me.Chart1.Text = "Chart1"
        Me.Chart1.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.SystemDefault
        '
        'Chart3
        '
        Me.Chart3.BackColor = System.Drawing.Color.Red
        Me.Chart3.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart3.BackSecondaryColor = System.Drawing.Color.Red
        ChartArea9.BackSecondaryColor = System.Drawing.Color.Indigo
        ChartArea9.BorderColor = System.Drawing.Color.White
        ChartArea9.Name = "ChartArea1"
        Me.Chart3.ChartAreas.Add(ChartArea9)
        Me.Chart3.Dock = System.Windows.Forms.DockStyle.Fill
        Legend9.BackColor = System.Drawing.Color.Indigo
        Legend9.Enabled = False
        Legend9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend9.ForeColor = System.Drawing.Color.White
        Legend9.IsTextAutoFit = False
        Legend9.Name = "Legend1"
        Legend9.TitleBackColor = System.Drawing.Color.Indigo
        Legend9.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend9.TitleForeColor = System.Drawing.Color.White
        Me.Chart3.Legends.Add(Legend9)
        Me.Chart3.Location = New System.Drawing.Point(2, 1)
        Me.Chart3.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series9.ChartArea = "ChartArea1"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Series9.IsVisibleInLegend = False
        Series9.LabelForeColor = System.Drawing.Color.White
        Series9.Legend = "Legend1"
        Series9.MarkerColor = System.Drawing.Color.Indigo
        Series9.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series9.Name = "Series1"
        Series9.YValuesPerPoint = 4
        Me.Chart3.Series.Add(Series9)
        Me.Chart3.Size = New System.Drawing.Size(317, 128)
        Me.Chart3.TabIndex = 18
        Me.Chart3.TabStop = False
        Me.Chart3.Text = "Chart3"
        Me.Chart3.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.SystemDefault
        '
        'zparpanel
        '
        Me.zparpanel.ColumnCount = 2
        Me.zparpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.zparpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.zparpanel.Controls.Add(Me.raporlar, 0, 0)
        Me.zparpanel.Controls.Add(Me.stokenvanterbtn, 1, 0)
        Me.zparpanel.Controls.Add(Me.satiselemaniBtn, 0, 1)
        Me.zparpanel.Controls.Add(Me.karanaliz, 1, 1)
        Me.zparpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zparpanel.Location = New System.Drawing.Point(536, 60)
        Me.zparpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.zparpanel.Name = "zparpanel"
        Me.zparpanel.RowCount = 2
        Me.zparpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.zparpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.zparpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.zparpanel.Size = New System.Drawing.Size(269, 132)
        Me.zparpanel.TabIndex = 15
        '
        'raporlar
        '
        Me.raporlar.BackColor = System.Drawing.Color.SaddleBrown
        Me.raporlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporlar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.raporlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.raporlar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporlar.ForeColor = System.Drawing.Color.White
        Me.raporlar.Image = CType(resources.GetObject("raporlar.Image"), System.Drawing.Image)
        Me.raporlar.Location = New System.Drawing.Point(1, 1)
        Me.raporlar.Margin = New System.Windows.Forms.Padding(1)
        Me.raporlar.Name = "raporlar"
        Me.raporlar.Size = New System.Drawing.Size(132, 64)
        Me.raporlar.TabIndex = 2
        Me.raporlar.Text = "Z Raporu"
        Me.raporlar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.raporlar.UseVisualStyleBackColor = False
        '
        'stokenvanterbtn
        '
        Me.stokenvanterbtn.BackColor = System.Drawing.Color.SaddleBrown
        Me.stokenvanterbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stokenvanterbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.stokenvanterbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.stokenvanterbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokenvanterbtn.ForeColor = System.Drawing.Color.White
        Me.stokenvanterbtn.Image = CType(resources.GetObject("stokenvanterbtn.Image"), System.Drawing.Image)
        Me.stokenvanterbtn.Location = New System.Drawing.Point(135, 1)
        Me.stokenvanterbtn.Margin = New System.Windows.Forms.Padding(1)
        Me.stokenvanterbtn.Name = "stokenvanterbtn"
        Me.stokenvanterbtn.Size = New System.Drawing.Size(133, 64)
        Me.stokenvanterbtn.TabIndex = 3
        Me.stokenvanterbtn.Text = "Stok Envanter"
        Me.stokenvanterbtn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.stokenvanterbtn.UseVisualStyleBackColor = False
        '
        'satiselemaniBtn
        '
        Me.satiselemaniBtn.BackColor = System.Drawing.Color.SaddleBrown
        Me.satiselemaniBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.satiselemaniBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.satiselemaniBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.satiselemaniBtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.satiselemaniBtn.ForeColor = System.Drawing.Color.White
        Me.satiselemaniBtn.Image = CType(resources.GetObject("satiselemaniBtn.Image"), System.Drawing.Image)
        Me.satiselemaniBtn.Location = New System.Drawing.Point(1, 67)
        Me.satiselemaniBtn.Margin = New System.Windows.Forms.Padding(1)
        Me.satiselemaniBtn.Name = "satiselemaniBtn"
        Me.satiselemaniBtn.Size = New System.Drawing.Size(132, 64)
        Me.satiselemaniBtn.TabIndex = 14
        Me.satiselemaniBtn.Text = "Satış Elemanı Raporu"
        Me.satiselemaniBtn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.satiselemaniBtn.UseVisualStyleBackColor = False
        '
        'karanaliz
        '
        Me.karanaliz.ColumnCount = 2
        Me.karanaliz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.karanaliz.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.karanaliz.Controls.Add(Me.karraporu, 1, 0)
        Me.karanaliz.Controls.Add(Me.analiz, 0, 0)
        Me.karanaliz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karanaliz.Location = New System.Drawing.Point(134, 66)
        Me.karanaliz.Margin = New System.Windows.Forms.Padding(0)
        Me.karanaliz.Name = "karanaliz"
        Me.karanaliz.RowCount = 1
        Me.karanaliz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.karanaliz.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.karanaliz.Size = New System.Drawing.Size(135, 66)
        Me.karanaliz.TabIndex = 6
        '
        'karraporu
        '
        Me.karraporu.BackColor = System.Drawing.Color.SaddleBrown
        Me.karraporu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karraporu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.karraporu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.karraporu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.karraporu.ForeColor = System.Drawing.Color.White
        Me.karraporu.Image = CType(resources.GetObject("karraporu.Image"), System.Drawing.Image)
        Me.karraporu.Location = New System.Drawing.Point(68, 1)
        Me.karraporu.Margin = New System.Windows.Forms.Padding(1)
        Me.karraporu.Name = "karraporu"
        Me.karraporu.Size = New System.Drawing.Size(66, 64)
        Me.karraporu.TabIndex = 5
        Me.karraporu.Text = "Kar Raporu"
        Me.karraporu.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.karraporu.UseVisualStyleBackColor = False
        '
        'analiz
        '
        Me.analiz.BackColor = System.Drawing.Color.SaddleBrown
        Me.analiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.analiz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.analiz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.analiz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.analiz.ForeColor = System.Drawing.Color.White
        Me.analiz.Image = CType(resources.GetObject("analiz.Image"), System.Drawing.Image)
        Me.analiz.Location = New System.Drawing.Point(1, 1)
        Me.analiz.Margin = New System.Windows.Forms.Padding(1)
        Me.analiz.Name = "analiz"
        Me.analiz.Size = New System.Drawing.Size(65, 64)
        Me.analiz.TabIndex = 5
        Me.analiz.Text = "Analiz"
        Me.analiz.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.analiz.UseVisualStyleBackColor = False
        '
        'satilmayanpanel
        '
        Me.satilmayanpanel.ColumnCount = 2
        Me.satilmayanpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.satilmayanpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.satilmayanpanel.Controls.Add(Me.gundurodemeyapmayancarilerBTN, 1, 0)
        Me.satilmayanpanel.Controls.Add(Me.gundurSatilayanlar, 0, 0)
        Me.satilmayanpanel.Controls.Add(Me.teraziayar, 1, 1)
        Me.satilmayanpanel.Controls.Add(Me.grupencok, 0, 1)
        Me.satilmayanpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.satilmayanpanel.Location = New System.Drawing.Point(536, 192)
        Me.satilmayanpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.satilmayanpanel.Name = "satilmayanpanel"
        Me.satilmayanpanel.RowCount = 2
        Me.satilmayanpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.satilmayanpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.satilmayanpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.satilmayanpanel.Size = New System.Drawing.Size(269, 132)
        Me.satilmayanpanel.TabIndex = 16
        '
        'gundurodemeyapmayancarilerBTN
        '
        Me.gundurodemeyapmayancarilerBTN.BackColor = System.Drawing.Color.SaddleBrown
        Me.gundurodemeyapmayancarilerBTN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gundurodemeyapmayancarilerBTN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.gundurodemeyapmayancarilerBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gundurodemeyapmayancarilerBTN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gundurodemeyapmayancarilerBTN.ForeColor = System.Drawing.Color.White
        Me.gundurodemeyapmayancarilerBTN.Image = CType(resources.GetObject("gundurodemeyapmayancarilerBTN.Image"), System.Drawing.Image)
        Me.gundurodemeyapmayancarilerBTN.Location = New System.Drawing.Point(135, 1)
        Me.gundurodemeyapmayancarilerBTN.Margin = New System.Windows.Forms.Padding(1)
        Me.gundurodemeyapmayancarilerBTN.Name = "gundurodemeyapmayancarilerBTN"
        Me.gundurodemeyapmayancarilerBTN.Size = New System.Drawing.Size(133, 64)
        Me.gundurodemeyapmayancarilerBTN.TabIndex = 15
        Me.gundurodemeyapmayancarilerBTN.Text = "Ödeme Yapmayan Cariler"
        Me.gundurodemeyapmayancarilerBTN.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.gundurodemeyapmayancarilerBTN.UseVisualStyleBackColor = False
        '
        'gundurSatilayanlar
        '
        Me.gundurSatilayanlar.BackColor = System.Drawing.Color.SaddleBrown
        Me.gundurSatilayanlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gundurSatilayanlar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.gundurSatilayanlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gundurSatilayanlar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gundurSatilayanlar.ForeColor = System.Drawing.Color.White
        Me.gundurSatilayanlar.Image = CType(resources.GetObject("gundurSatilayanlar.Image"), System.Drawing.Image)
        Me.gundurSatilayanlar.Location = New System.Drawing.Point(1, 1)
        Me.gundurSatilayanlar.Margin = New System.Windows.Forms.Padding(1)
        Me.gundurSatilayanlar.Name = "gundurSatilayanlar"
        Me.gundurSatilayanlar.Size = New System.Drawing.Size(132, 64)
        Me.gundurSatilayanlar.TabIndex = 13
        Me.gundurSatilayanlar.Text = "Satılmayan Ürünler"
        Me.gundurSatilayanlar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.gundurSatilayanlar.UseVisualStyleBackColor = False
        '
        'teraziayar
        '
        Me.teraziayar.ColumnCount = 2
        Me.teraziayar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.teraziayar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.teraziayar.Controls.Add(Me.terazi, 0, 0)
        Me.teraziayar.Controls.Add(Me.ayarlarbtn, 1, 0)
        Me.teraziayar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teraziayar.Location = New System.Drawing.Point(134, 66)
        Me.teraziayar.Margin = New System.Windows.Forms.Padding(0)
        Me.teraziayar.Name = "teraziayar"
        Me.teraziayar.RowCount = 1
        Me.teraziayar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.teraziayar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.teraziayar.Size = New System.Drawing.Size(135, 66)
        Me.teraziayar.TabIndex = 16
        '
        'terazi
        '
        Me.terazi.BackColor = System.Drawing.Color.Indigo
        Me.terazi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.terazi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.terazi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.terazi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.terazi.ForeColor = System.Drawing.Color.White
        Me.terazi.Image = CType(resources.GetObject("terazi.Image"), System.Drawing.Image)
        Me.terazi.Location = New System.Drawing.Point(1, 1)
        Me.terazi.Margin = New System.Windows.Forms.Padding(1)
        Me.terazi.Name = "terazi"
        Me.terazi.Size = New System.Drawing.Size(65, 64)
        Me.terazi.TabIndex = 18
        Me.terazi.Text = "terazi"
        Me.terazi.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.terazi.UseVisualStyleBackColor = False
        '
        'ayarlarbtn
        '
        Me.ayarlarbtn.BackColor = System.Drawing.Color.Indigo
        Me.ayarlarbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ayarlarbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.ayarlarbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ayarlarbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ayarlarbtn.ForeColor = System.Drawing.Color.White
        Me.ayarlarbtn.Image = CType(resources.GetObject("ayarlarbtn.Image"), System.Drawing.Image)
        Me.ayarlarbtn.Location = New System.Drawing.Point(68, 1)
        Me.ayarlarbtn.Margin = New System.Windows.Forms.Padding(1)
        Me.ayarlarbtn.Name = "ayarlarbtn"
        Me.ayarlarbtn.Size = New System.Drawing.Size(66, 64)
        Me.ayarlarbtn.TabIndex = 17
        Me.ayarlarbtn.Text = "Ayarlar"
        Me.ayarlarbtn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ayarlarbtn.UseVisualStyleBackColor = False
        '
        'grupencok
        '
        Me.grupencok.ColumnCount = 2
        Me.grupencok.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.grupencok.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.grupencok.Controls.Add(Me.kurlarbtn, 1, 0)
        Me.grupencok.Controls.Add(Me.etiket, 0, 0)
        Me.grupencok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grupencok.Location = New System.Drawing.Point(0, 66)
        Me.grupencok.Margin = New System.Windows.Forms.Padding(0)
        Me.grupencok.Name = "grupencok"
        Me.grupencok.RowCount = 1
        Me.grupencok.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.grupencok.Size = New System.Drawing.Size(134, 66)
        Me.grupencok.TabIndex = 17
        '
        'kurlarbtn
        '
        Me.kurlarbtn.BackColor = System.Drawing.Color.Indigo
        Me.kurlarbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kurlarbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.kurlarbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kurlarbtn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kurlarbtn.ForeColor = System.Drawing.Color.White
        Me.kurlarbtn.Image = CType(resources.GetObject("kurlarbtn.Image"), System.Drawing.Image)
        Me.kurlarbtn.Location = New System.Drawing.Point(68, 1)
        Me.kurlarbtn.Margin = New System.Windows.Forms.Padding(1)
        Me.kurlarbtn.Name = "kurlarbtn"
        Me.kurlarbtn.Size = New System.Drawing.Size(65, 64)
        Me.kurlarbtn.TabIndex = 0
        Me.kurlarbtn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.kurlarbtn.UseVisualStyleBackColor = False
        '
        'etiket
        '
        Me.etiket.BackColor = System.Drawing.Color.Indigo
        Me.etiket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.etiket.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.etiket.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.etiket.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.etiket.ForeColor = System.Drawing.Color.White
        Me.etiket.Image = CType(resources.GetObject("etiket.Image"), System.Drawing.Image)
        Me.etiket.Location = New System.Drawing.Point(1, 1)
        Me.etiket.Margin = New System.Windows.Forms.Padding(1)
        Me.etiket.Name = "etiket"
        Me.etiket.Size = New System.Drawing.Size(65, 64)
        Me.etiket.TabIndex = 10
        Me.etiket.Text = "Hızlı Etiket"
        Me.etiket.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.etiket.UseVisualStyleBackColor = False
        '
        'cariStok
        '
        Me.cariStok.ColumnCount = 2
        Me.cariStok.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cariStok.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.cariStok.Controls.Add(Me.kartlar, 0, 0)
        Me.cariStok.Controls.Add(Me.stok, 0, 0)
        Me.cariStok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cariStok.Location = New System.Drawing.Point(0, 192)
        Me.cariStok.Margin = New System.Windows.Forms.Padding(0)
        Me.cariStok.Name = "cariStok"
        Me.cariStok.RowCount = 1
        Me.cariStok.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.cariStok.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.cariStok.Size = New System.Drawing.Size(268, 132)
        Me.cariStok.TabIndex = 17
        '
        'kartlar
        '
        Me.kartlar.BackColor = System.Drawing.Color.DarkOrchid
        Me.kartlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kartlar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.kartlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kartlar.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kartlar.ForeColor = System.Drawing.Color.White
        Me.kartlar.Image = CType(resources.GetObject("kartlar.Image"), System.Drawing.Image)
        Me.kartlar.Location = New System.Drawing.Point(135, 1)
        Me.kartlar.Margin = New System.Windows.Forms.Padding(1)
        Me.kartlar.Name = "kartlar"
        Me.kartlar.Size = New System.Drawing.Size(132, 130)
        Me.kartlar.TabIndex = 7
        Me.kartlar.Text = "Kartlar"
        Me.kartlar.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.kartlar.UseVisualStyleBackColor = False
        '
        'stok
        '
        Me.stok.BackColor = System.Drawing.Color.RoyalBlue
        Me.stok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.stok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.stok.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stok.ForeColor = System.Drawing.Color.White
        Me.stok.Image = CType(resources.GetObject("stok.Image"), System.Drawing.Image)
        Me.stok.Location = New System.Drawing.Point(1, 1)
        Me.stok.Margin = New System.Windows.Forms.Padding(1)
        Me.stok.Name = "stok"
        Me.stok.Size = New System.Drawing.Size(132, 130)
        Me.stok.TabIndex = 6
        Me.stok.Text = "Stok"
        Me.stok.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.stok.UseVisualStyleBackColor = False
        '
        'kasadefteriPanel
        '
        Me.kasadefteriPanel.ColumnCount = 2
        Me.kasadefteriPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.kasadefteriPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.kasadefteriPanel.Controls.Add(Me.iptaller, 0, 1)
        Me.kasadefteriPanel.Controls.Add(Me.grubagoresatis, 1, 0)
        Me.kasadefteriPanel.Controls.Add(Me.encoksatilanlarBTN, 1, 1)
        Me.kasadefteriPanel.Controls.Add(Me.rezvelistepanel, 0, 0)
        Me.kasadefteriPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasadefteriPanel.Location = New System.Drawing.Point(268, 192)
        Me.kasadefteriPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.kasadefteriPanel.Name = "kasadefteriPanel"
        Me.kasadefteriPanel.RowCount = 2
        Me.kasadefteriPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.kasadefteriPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.kasadefteriPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.kasadefteriPanel.Size = New System.Drawing.Size(268, 132)
        Me.kasadefteriPanel.TabIndex = 18
        '
        'iptaller
        '
        Me.iptaller.BackColor = System.Drawing.Color.SaddleBrown
        Me.iptaller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.iptaller.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.iptaller.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.iptaller.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.iptaller.ForeColor = System.Drawing.Color.White
        Me.iptaller.Image = CType(resources.GetObject("iptaller.Image"), System.Drawing.Image)
        Me.iptaller.Location = New System.Drawing.Point(1, 67)
        Me.iptaller.Margin = New System.Windows.Forms.Padding(1)
        Me.iptaller.Name = "iptaller"
        Me.iptaller.Size = New System.Drawing.Size(132, 64)
        Me.iptaller.TabIndex = 16
        Me.iptaller.Text = "iptaller"
        Me.iptaller.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.iptaller.UseVisualStyleBackColor = False
        '
        'grubagoresatis
        '
        Me.grubagoresatis.BackColor = System.Drawing.Color.SaddleBrown
        Me.grubagoresatis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grubagoresatis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.grubagoresatis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grubagoresatis.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.grubagoresatis.ForeColor = System.Drawing.Color.White
        Me.grubagoresatis.Image = CType(resources.GetObject("grubagoresatis.Image"), System.Drawing.Image)
        Me.grubagoresatis.Location = New System.Drawing.Point(135, 1)
        Me.grubagoresatis.Margin = New System.Windows.Forms.Padding(1)
        Me.grubagoresatis.Name = "grubagoresatis"
        Me.grubagoresatis.Size = New System.Drawing.Size(132, 64)
        Me.grubagoresatis.TabIndex = 14
        Me.grubagoresatis.Text = "Gruba Göre Satış"
        Me.grubagoresatis.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.grubagoresatis.UseVisualStyleBackColor = False
        '
        'encoksatilanlarBTN
        '
        Me.encoksatilanlarBTN.BackColor = System.Drawing.Color.SaddleBrown
        Me.encoksatilanlarBTN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.encoksatilanlarBTN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.encoksatilanlarBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.encoksatilanlarBTN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.encoksatilanlarBTN.ForeColor = System.Drawing.Color.White
        Me.encoksatilanlarBTN.Image = CType(resources.GetObject("encoksatilanlarBTN.Image"), System.Drawing.Image)
        Me.encoksatilanlarBTN.Location = New System.Drawing.Point(135, 67)
        Me.encoksatilanlarBTN.Margin = New System.Windows.Forms.Padding(1)
        Me.encoksatilanlarBTN.Name = "encoksatilanlarBTN"
        Me.encoksatilanlarBTN.Size = New System.Drawing.Size(132, 64)
        Me.encoksatilanlarBTN.TabIndex = 11
        Me.encoksatilanlarBTN.Text = "Ençok Satılan Ürünler"
        Me.encoksatilanlarBTN.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.encoksatilanlarBTN.UseVisualStyleBackColor = False
        '
        'rezvelistepanel
        '
        Me.rezvelistepanel.ColumnCount = 2
        Me.rezvelistepanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.rezvelistepanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.rezvelistepanel.Controls.Add(Me.rezervasyonliste, 1, 0)
        Me.rezvelistepanel.Controls.Add(Me.rezervasyon, 0, 0)
        Me.rezvelistepanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezvelistepanel.Location = New System.Drawing.Point(0, 0)
        Me.rezvelistepanel.Margin = New System.Windows.Forms.Padding(0)
        Me.rezvelistepanel.Name = "rezvelistepanel"
        Me.rezvelistepanel.RowCount = 1
        Me.rezvelistepanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.rezvelistepanel.Size = New System.Drawing.Size(134, 66)
        Me.rezvelistepanel.TabIndex = 15
        '
        'rezervasyonliste
        '
        Me.rezervasyonliste.BackColor = System.Drawing.Color.Red
        Me.rezervasyonliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezervasyonliste.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.rezervasyonliste.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rezervasyonliste.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rezervasyonliste.ForeColor = System.Drawing.Color.White
        Me.rezervasyonliste.Image = CType(resources.GetObject("rezervasyonliste.Image"), System.Drawing.Image)
        Me.rezervasyonliste.Location = New System.Drawing.Point(68, 1)
        Me.rezervasyonliste.Margin = New System.Windows.Forms.Padding(1)
        Me.rezervasyonliste.Name = "rezervasyonliste"
        Me.rezervasyonliste.Size = New System.Drawing.Size(65, 64)
        Me.rezervasyonliste.TabIndex = 5
        Me.rezervasyonliste.Text = "Rezervasyon Listesi"
        Me.rezervasyonliste.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rezervasyonliste.UseVisualStyleBackColor = False
        '
        'rezervasyon
        '
        Me.rezervasyon.BackColor = System.Drawing.Color.Red
        Me.rezervasyon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezervasyon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.rezervasyon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rezervasyon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rezervasyon.ForeColor = System.Drawing.Color.White
        Me.rezervasyon.Image = CType(resources.GetObject("rezervasyon.Image"), System.Drawing.Image)
        Me.rezervasyon.Location = New System.Drawing.Point(1, 1)
        Me.rezervasyon.Margin = New System.Windows.Forms.Padding(1)
        Me.rezervasyon.Name = "rezervasyon"
        Me.rezervasyon.Size = New System.Drawing.Size(65, 64)
        Me.rezervasyon.TabIndex = 4
        Me.rezervasyon.Text = "Rezervasyon"
        Me.rezervasyon.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.rezervasyon.UseVisualStyleBackColor = False
        '
        'masaPanel
        '
        Me.masaPanel.ColumnCount = 2
        Me.masaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.masaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.masaPanel.Controls.Add(Me.servis, 0, 0)
        Me.masaPanel.Controls.Add(Me.kasadefteriBtn, 1, 0)
        Me.masaPanel.Controls.Add(Me.hiziliodeme, 1, 1)
        Me.masaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.masaPanel.Location = New System.Drawing.Point(268, 60)
        Me.masaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.masaPanel.Name = "masaPanel"
        Me.masaPanel.RowCount = 2
        Me.masaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.masaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.masaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.masaPanel.Size = New System.Drawing.Size(268, 132)
        Me.masaPanel.TabIndex = 19
        '
        'servis
        '
        Me.servis.BackColor = System.Drawing.Color.Red
        Me.servis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.servis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.servis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.servis.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.servis.ForeColor = System.Drawing.Color.White
        Me.servis.Image = CType(resources.GetObject("servis.Image"), System.Drawing.Image)
        Me.servis.Location = New System.Drawing.Point(1, 1)
        Me.servis.Margin = New System.Windows.Forms.Padding(1)
        Me.servis.Name = "servis"
        Me.masaPanel.SetRowSpan(Me.servis, 2)
        Me.servis.Size = New System.Drawing.Size(132, 130)
        Me.servis.TabIndex = 2
        Me.servis.Text = "servis"
        Me.servis.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.servis.UseVisualStyleBackColor = False
        '
        'kasadefteriBtn
        '
        Me.kasadefteriBtn.BackColor = System.Drawing.Color.OrangeRed
        Me.kasadefteriBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasadefteriBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.kasadefteriBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kasadefteriBtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasadefteriBtn.ForeColor = System.Drawing.Color.White
        Me.kasadefteriBtn.Image = CType(resources.GetObject("kasadefteriBtn.Image"), System.Drawing.Image)
        Me.kasadefteriBtn.Location = New System.Drawing.Point(135, 1)
        Me.kasadefteriBtn.Margin = New System.Windows.Forms.Padding(1)
        Me.kasadefteriBtn.Name = "kasadefteriBtn"
        Me.kasadefteriBtn.Size = New System.Drawing.Size(132, 64)
        Me.kasadefteriBtn.TabIndex = 8
        Me.kasadefteriBtn.Text = "Kasa Defteri"
        Me.kasadefteriBtn.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.kasadefteriBtn.UseVisualStyleBackColor = False
        '
        'hiziliodeme
        '
        Me.hiziliodeme.BackColor = System.Drawing.Color.OrangeRed
        Me.hiziliodeme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hiziliodeme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.hiziliodeme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.hiziliodeme.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.hiziliodeme.ForeColor = System.Drawing.Color.White
        Me.hiziliodeme.Image = CType(resources.GetObject("hiziliodeme.Image"), System.Drawing.Image)
        Me.hiziliodeme.Location = New System.Drawing.Point(135, 67)
        Me.hiziliodeme.Margin = New System.Windows.Forms.Padding(1)
        Me.hiziliodeme.Name = "hiziliodeme"
        Me.hiziliodeme.Size = New System.Drawing.Size(132, 64)
        Me.hiziliodeme.TabIndex = 14
        Me.hiziliodeme.Text = "Masraflar"
        Me.hiziliodeme.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.hiziliodeme.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 87.11485!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.88515!))
        Me.TableLayoutPanel1.Controls.Add(Me.rsm, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kullanici, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(539, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(263, 54)
        Me.TableLayoutPanel1.TabIndex = 20
        '
        'rsm
        '
        Me.rsm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rsm.Location = New System.Drawing.Point(229, 0)
        Me.rsm.Margin = New System.Windows.Forms.Padding(0)
        Me.rsm.Name = "rsm"
        Me.rsm.Size = New System.Drawing.Size(34, 54)
        Me.rsm.TabIndex = 0
        Me.rsm.TabStop = False
        '
        'kullanici
        '
        Me.kullanici.ColumnCount = 1
        Me.kullanici.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.kullanici.Controls.Add(Me.kllnc, 0, 0)
        Me.kullanici.Controls.Add(Me.gun, 0, 1)
        Me.kullanici.Controls.Add(Me.AxCIDv51, 0, 2)
        Me.kullanici.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kullanici.Location = New System.Drawing.Point(3, 3)
        Me.kullanici.Name = "kullanici"
        Me.kullanici.RowCount = 3
        Me.kullanici.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.kullanici.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.kullanici.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.kullanici.Size = New System.Drawing.Size(223, 48)
        Me.kullanici.TabIndex = 1
        '
        'kllnc
        '
        Me.kllnc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kllnc.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kllnc.Location = New System.Drawing.Point(0, 0)
        Me.kllnc.Margin = New System.Windows.Forms.Padding(0)
        Me.kllnc.Name = "kllnc"
        Me.kllnc.Size = New System.Drawing.Size(223, 31)
        Me.kllnc.TabIndex = 2
        Me.kllnc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gun
        '
        Me.gun.AutoSize = True
        Me.gun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gun.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gun.Location = New System.Drawing.Point(3, 31)
        Me.gun.Name = "gun"
        Me.gun.Size = New System.Drawing.Size(217, 16)
        Me.gun.TabIndex = 3
        Me.gun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AxCIDv51
        '
        Me.AxCIDv51.Location = New System.Drawing.Point(3, 50)
        Me.AxCIDv51.Name = "AxCIDv51"
        Me.AxCIDv51.OcxState = CType(resources.GetObject("AxCIDv51.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCIDv51.Size = New System.Drawing.Size(26, 26)
        Me.AxCIDv51.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.anapanel.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 60)
        Me.Label1.TabIndex = 21
        '
        'mWorker1
        '
        '
        'mWorker2
        '
        '
        'mWorker3
        '
        '
        'resimleri_indir
        '
        '
        'sabitleriOku
        '
        '
        'yazici
        '
        '
        'timer1
        '
        Me.timer1.Interval = 1000
        '
        'giris
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(805, 458)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "giris"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        Me.anapanel.PerformLayout()
        Me.satidCart.ResumeLayout(False)
        Me.cikispnl.ResumeLayout(False)
        Me.cikispanel.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zparpanel.ResumeLayout(False)
        Me.karanaliz.ResumeLayout(False)
        Me.satilmayanpanel.ResumeLayout(False)
        Me.teraziayar.ResumeLayout(False)
        Me.grupencok.ResumeLayout(False)
        Me.cariStok.ResumeLayout(False)
        Me.kasadefteriPanel.ResumeLayout(False)
        Me.rezvelistepanel.ResumeLayout(False)
        Me.masaPanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.rsm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kullanici.ResumeLayout(False)
        Me.kullanici.PerformLayout()
        CType(Me.AxCIDv51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pos As System.Windows.Forms.Button
    Friend WithEvents satidCart As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart3 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents mWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents mWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents mWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents resimleri_indir As System.ComponentModel.BackgroundWorker
    Friend WithEvents zparpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents raporlar As System.Windows.Forms.Button
    Friend WithEvents karraporu As System.Windows.Forms.Button
    Friend WithEvents stokenvanterbtn As System.Windows.Forms.Button
    Friend WithEvents satilmayanpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gundurodemeyapmayancarilerBTN As System.Windows.Forms.Button
    Friend WithEvents satiselemaniBtn As System.Windows.Forms.Button
    Friend WithEvents gundurSatilayanlar As System.Windows.Forms.Button
    Friend WithEvents cariStok As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kartlar As System.Windows.Forms.Button
    Friend WithEvents stok As System.Windows.Forms.Button
    Friend WithEvents kasadefteriPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kasadefteriBtn As System.Windows.Forms.Button
    Friend WithEvents encoksatilanlarBTN As System.Windows.Forms.Button
    Friend WithEvents sabitleriOku As System.ComponentModel.BackgroundWorker
    Friend WithEvents etiket As System.Windows.Forms.Button
    Friend WithEvents teraziayar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents terazi As System.Windows.Forms.Button
    Friend WithEvents ayarlarbtn As System.Windows.Forms.Button
    Friend WithEvents masaPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rsm As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents kullanici As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kllnc As System.Windows.Forms.Label
    Friend WithEvents gun As System.Windows.Forms.Label
    Friend WithEvents karanaliz As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents analiz As System.Windows.Forms.Button
    Friend WithEvents grupencok As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kurlarbtn As System.Windows.Forms.Button
    Friend WithEvents hiziliodeme As System.Windows.Forms.Button
    Friend WithEvents yazici As System.ComponentModel.BackgroundWorker
    Friend WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents cikispnl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AxCIDv51 As Axcidv5callerid.AxCIDv5
    Friend WithEvents servis As System.Windows.Forms.Button
    Friend WithEvents grubagoresatis As System.Windows.Forms.Button
    Friend WithEvents iptaller As System.Windows.Forms.Button
    Friend WithEvents rezvelistepanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rezervasyonliste As System.Windows.Forms.Button
    Friend WithEvents rezervasyon As System.Windows.Forms.Button
    Friend WithEvents cikispanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents yedeklecik As System.Windows.Forms.Button
    Friend WithEvents cikis As System.Windows.Forms.Button
End Class
