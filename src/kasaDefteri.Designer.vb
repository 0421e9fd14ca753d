<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kasaDefteri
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kasaDefteri))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.sirano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACIKLAMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TUTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SIRANO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACIKLAMA2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TUTAR2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.kasa = New System.Windows.Forms.Label()
        Me.islemTarihi = New System.Windows.Forms.Label()
        Me.kasalar = New System.Windows.Forms.ComboBox()
        Me.t = New System.Windows.Forms.DateTimePicker()
        Me.islemTuru = New System.Windows.Forms.ComboBox()
        Me.raporla = New System.Windows.Forms.Button()
        Me.virman = New System.Windows.Forms.Button()
        Me.excel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.kasadefteribtn = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.GRD, 0, 2)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Size = New System.Drawing.Size(1259, 706)
        Me.anapanel.TabIndex = 0
        '
        'GRD
        '
        Me.GRD.BackgroundColor = System.Drawing.Color.White
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GRD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sirano, Me.ACIKLAMA, Me.TUTAR, Me.SIRANO2, Me.ACIKLAMA2, Me.TUTAR2})
        Me.GRD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GRD.GridColor = System.Drawing.Color.White
        Me.GRD.Location = New System.Drawing.Point(0, 118)
        Me.GRD.Margin = New System.Windows.Forms.Padding(0)
        Me.GRD.Name = "GRD"
        Me.GRD.ReadOnly = True
        Me.GRD.Size = New System.Drawing.Size(1259, 588)
        Me.GRD.TabIndex = 2
        '
        'sirano
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sirano.DefaultCellStyle = DataGridViewCellStyle1
        Me.sirano.HeaderText = "sirano"
        Me.sirano.Name = "sirano"
        Me.sirano.ReadOnly = True
        Me.sirano.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ACIKLAMA
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ACIKLAMA.DefaultCellStyle = DataGridViewCellStyle2
        Me.ACIKLAMA.HeaderText = "aciklama"
        Me.ACIKLAMA.Name = "ACIKLAMA"
        Me.ACIKLAMA.ReadOnly = True
        Me.ACIKLAMA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TUTAR
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TUTAR.DefaultCellStyle = DataGridViewCellStyle3
        Me.TUTAR.HeaderText = "TUTAR"
        Me.TUTAR.Name = "TUTAR"
        Me.TUTAR.ReadOnly = True
        Me.TUTAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SIRANO2
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SIRANO2.DefaultCellStyle = DataGridViewCellStyle4
        Me.SIRANO2.HeaderText = "sirano"
        Me.SIRANO2.Name = "SIRANO2"
        Me.SIRANO2.ReadOnly = True
        Me.SIRANO2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ACIKLAMA2
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ACIKLAMA2.DefaultCellStyle = DataGridViewCellStyle5
        Me.ACIKLAMA2.HeaderText = "aciklama"
        Me.ACIKLAMA2.Name = "ACIKLAMA2"
        Me.ACIKLAMA2.ReadOnly = True
        Me.ACIKLAMA2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TUTAR2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TUTAR2.DefaultCellStyle = DataGridViewCellStyle6
        Me.TUTAR2.HeaderText = "TUTAR"
        Me.TUTAR2.Name = "TUTAR2"
        Me.TUTAR2.ReadOnly = True
        Me.TUTAR2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 233.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.kasa, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.islemTarihi, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.kasalar, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.t, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.islemTuru, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.raporla, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.virman, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.excel, 4, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 43)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1253, 72)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'kasa
        '
        Me.kasa.AutoSize = True
        Me.kasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasa.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasa.Location = New System.Drawing.Point(3, 0)
        Me.kasa.Name = "kasa"
        Me.kasa.Size = New System.Drawing.Size(134, 36)
        Me.kasa.TabIndex = 0
        Me.kasa.Text = "kasa"
        Me.kasa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'islemTarihi
        '
        Me.islemTarihi.AutoSize = True
        Me.islemTarihi.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.islemTarihi.Location = New System.Drawing.Point(3, 36)
        Me.islemTarihi.Name = "islemTarihi"
        Me.islemTarihi.Size = New System.Drawing.Size(51, 24)
        Me.islemTarihi.TabIndex = 1
        Me.islemTarihi.Text = "tarih"
        Me.islemTarihi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'kasalar
        '
        Me.kasalar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasalar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kasalar.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasalar.FormattingEnabled = True
        Me.kasalar.Location = New System.Drawing.Point(141, 1)
        Me.kasalar.Margin = New System.Windows.Forms.Padding(1)
        Me.kasalar.Name = "kasalar"
        Me.kasalar.Size = New System.Drawing.Size(231, 32)
        Me.kasalar.TabIndex = 2
        '
        't
        '
        Me.t.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t.Font = New System.Drawing.Font("Arial", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.t.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t.Location = New System.Drawing.Point(141, 37)
        Me.t.Margin = New System.Windows.Forms.Padding(1)
        Me.t.Name = "t"
        Me.t.Size = New System.Drawing.Size(231, 34)
        Me.t.TabIndex = 3
        Me.t.Value = New Date(2014, 3, 21, 9, 29, 0, 0)
        '
        'islemTuru
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.islemTuru, 2)
        Me.islemTuru.Dock = System.Windows.Forms.DockStyle.Fill
        Me.islemTuru.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.islemTuru.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.islemTuru.FormattingEnabled = True
        Me.islemTuru.Location = New System.Drawing.Point(374, 1)
        Me.islemTuru.Margin = New System.Windows.Forms.Padding(1)
        Me.islemTuru.Name = "islemTuru"
        Me.islemTuru.Size = New System.Drawing.Size(278, 32)
        Me.islemTuru.TabIndex = 6
        '
        'raporla
        '
        Me.raporla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.raporla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.raporla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporla.ForeColor = System.Drawing.Color.White
        Me.raporla.Location = New System.Drawing.Point(373, 36)
        Me.raporla.Margin = New System.Windows.Forms.Padding(0)
        Me.raporla.Name = "raporla"
        Me.raporla.Size = New System.Drawing.Size(140, 36)
        Me.raporla.TabIndex = 4
        Me.raporla.Text = "Raporla"
        Me.raporla.UseVisualStyleBackColor = False
        '
        'virman
        '
        Me.virman.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.virman.Dock = System.Windows.Forms.DockStyle.Fill
        Me.virman.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.virman.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.virman.ForeColor = System.Drawing.Color.White
        Me.virman.Location = New System.Drawing.Point(513, 36)
        Me.virman.Margin = New System.Windows.Forms.Padding(0)
        Me.virman.Name = "virman"
        Me.virman.Size = New System.Drawing.Size(140, 36)
        Me.virman.TabIndex = 7
        Me.virman.Text = "Raporla"
        Me.virman.UseVisualStyleBackColor = False
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(653, 36)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(140, 36)
        Me.excel.TabIndex = 8
        Me.excel.Text = "excel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kasadefteribtn, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1259, 40)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(1059, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 6
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kasadefteribtn
        '
        Me.kasadefteribtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasadefteribtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasadefteribtn.Image = CType(resources.GetObject("kasadefteribtn.Image"), System.Drawing.Image)
        Me.kasadefteribtn.Location = New System.Drawing.Point(0, 0)
        Me.kasadefteribtn.Margin = New System.Windows.Forms.Padding(0)
        Me.kasadefteribtn.Name = "kasadefteribtn"
        Me.kasadefteribtn.Size = New System.Drawing.Size(1059, 40)
        Me.kasadefteribtn.TabIndex = 5
        Me.kasadefteribtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kasaDefteri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1259, 706)
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "kasaDefteri"
        Me.Text = "kasaDefteri"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapanel.ResumeLayout(False)
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kasa As System.Windows.Forms.Label
    Friend WithEvents islemTarihi As System.Windows.Forms.Label
    Friend WithEvents kasalar As System.Windows.Forms.ComboBox
    Friend WithEvents t As System.Windows.Forms.DateTimePicker
    Friend WithEvents raporla As System.Windows.Forms.Button
    Friend WithEvents islemTuru As System.Windows.Forms.ComboBox
    Friend WithEvents virman As System.Windows.Forms.Button
    Friend WithEvents sirano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACIKLAMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TUTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIRANO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACIKLAMA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TUTAR2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents kasadefteribtn As System.Windows.Forms.Label
    Friend WithEvents excel As System.Windows.Forms.Button
End Class
