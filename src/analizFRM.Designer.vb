<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class analizFRM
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(analizFRM))
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.AKTIFADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AKTIFTUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PASIFADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PASIFTUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.butonpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.excel = New System.Windows.Forms.Button()
        Me.raporla = New System.Windows.Forms.Button()
        Me.ustustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.analiz = New System.Windows.Forms.Label()
        Me.kapat = New System.Windows.Forms.Label()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.anapanel.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.butonpanel.SuspendLayout()
        Me.ustustpanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        Me.grd.AllowUserToResizeRows = False
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AKTIFADI, Me.AKTIFTUTAR, Me.PASIFADI, Me.PASIFTUTAR})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 80)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd.Size = New System.Drawing.Size(1153, 250)
        Me.grd.TabIndex = 5
        Me.grd.TabStop = False
        '
        'AKTIFADI
        '
        Me.AKTIFADI.HeaderText = "AKTIFADI"
        Me.AKTIFADI.Name = "AKTIFADI"
        Me.AKTIFADI.ReadOnly = True
        Me.AKTIFADI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AKTIFTUTAR
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0.00"
        Me.AKTIFTUTAR.DefaultCellStyle = DataGridViewCellStyle1
        Me.AKTIFTUTAR.HeaderText = "AKTIFTUTAR"
        Me.AKTIFTUTAR.Name = "AKTIFTUTAR"
        Me.AKTIFTUTAR.ReadOnly = True
        Me.AKTIFTUTAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PASIFADI
        '
        Me.PASIFADI.HeaderText = "PASIFADI"
        Me.PASIFADI.Name = "PASIFADI"
        Me.PASIFADI.ReadOnly = True
        Me.PASIFADI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PASIFTUTAR
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0.00"
        Me.PASIFTUTAR.DefaultCellStyle = DataGridViewCellStyle2
        Me.PASIFTUTAR.HeaderText = "PASIFTUTAR"
        Me.PASIFTUTAR.Name = "PASIFTUTAR"
        Me.PASIFTUTAR.ReadOnly = True
        Me.PASIFTUTAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.Chart2, 0, 3)
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.ustustpanel, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.anapanel.Size = New System.Drawing.Size(1153, 748)
        Me.anapanel.TabIndex = 1
        '
        'Chart2
        '
        Me.Chart2.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.Chart2.BackSecondaryColor = System.Drawing.Color.Red
        Me.Chart2.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Indigo
        ChartArea1.BorderColor = System.Drawing.Color.White
        ChartArea1.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea1)
        Me.Chart2.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.BackColor = System.Drawing.Color.Indigo
        Legend1.Enabled = False
        Legend1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend1.ForeColor = System.Drawing.Color.White
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Legend1.TitleBackColor = System.Drawing.Color.Indigo
        Legend1.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Legend1.TitleForeColor = System.Drawing.Color.White
        Me.Chart2.Legends.Add(Legend1)
        Me.Chart2.Location = New System.Drawing.Point(1, 331)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Series2.IsVisibleInLegend = False
        Series2.LabelForeColor = System.Drawing.Color.Red
        Series2.Legend = "Legend1"
        Series2.MarkerColor = System.Drawing.Color.Indigo
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Square
        Series2.Name = "Series1"
        Series2.YValuesPerPoint = 2
        Me.Chart2.Series.Add(Series2)
        Me.Chart2.Size = New System.Drawing.Size(1150, 416)
        Me.Chart2.TabIndex = 6
        Me.Chart2.Text = "Chart2"
        Me.Chart2.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.SystemDefault
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 1
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ustpanel.Controls.Add(Me.butonpanel, 0, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1153, 40)
        Me.ustpanel.TabIndex = 0
        '
        'butonpanel
        '
        Me.butonpanel.ColumnCount = 2
        Me.butonpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.Controls.Add(Me.excel, 0, 0)
        Me.butonpanel.Controls.Add(Me.raporla, 0, 0)
        Me.butonpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butonpanel.Location = New System.Drawing.Point(0, 0)
        Me.butonpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.butonpanel.Name = "butonpanel"
        Me.butonpanel.RowCount = 1
        Me.butonpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.Size = New System.Drawing.Size(1153, 40)
        Me.butonpanel.TabIndex = 0
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(576, 0)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(577, 40)
        Me.excel.TabIndex = 6
        Me.excel.Text = "eccel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'raporla
        '
        Me.raporla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.raporla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.raporla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporla.ForeColor = System.Drawing.Color.White
        Me.raporla.Location = New System.Drawing.Point(0, 0)
        Me.raporla.Margin = New System.Windows.Forms.Padding(0)
        Me.raporla.Name = "raporla"
        Me.raporla.Size = New System.Drawing.Size(576, 40)
        Me.raporla.TabIndex = 5
        Me.raporla.Text = "Raporla"
        Me.raporla.UseVisualStyleBackColor = False
        '
        'ustustpanel
        '
        Me.ustustpanel.ColumnCount = 2
        Me.ustustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustustpanel.Controls.Add(Me.analiz, 0, 0)
        Me.ustustpanel.Controls.Add(Me.kapat, 1, 0)
        Me.ustustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustustpanel.Location = New System.Drawing.Point(0, 0)
        Me.ustustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustustpanel.Name = "ustustpanel"
        Me.ustustpanel.RowCount = 1
        Me.ustustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustustpanel.Size = New System.Drawing.Size(1153, 40)
        Me.ustustpanel.TabIndex = 7
        '
        'analiz
        '
        Me.analiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.analiz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.analiz.Image = CType(resources.GetObject("analiz.Image"), System.Drawing.Image)
        Me.analiz.Location = New System.Drawing.Point(0, 0)
        Me.analiz.Margin = New System.Windows.Forms.Padding(0)
        Me.analiz.Name = "analiz"
        Me.analiz.Size = New System.Drawing.Size(953, 40)
        Me.analiz.TabIndex = 8
        Me.analiz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(953, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 9
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'analizFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1153, 748)
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "analizFRM"
        Me.Text = "analiz"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.anapanel.ResumeLayout(False)
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.butonpanel.ResumeLayout(False)
        Me.ustustpanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Chart2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AKTIFADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AKTIFTUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PASIFADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PASIFTUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ustustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents analiz As System.Windows.Forms.Label
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents butonpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents excel As System.Windows.Forms.Button
    Friend WithEvents raporla As System.Windows.Forms.Button
End Class
