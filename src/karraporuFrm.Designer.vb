<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class karraporuFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(karraporuFrm))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.raporla = New System.Windows.Forms.Button()
        Me.t2 = New System.Windows.Forms.DateTimePicker()
        Me.t1 = New System.Windows.Forms.DateTimePicker()
        Me.lokasyonlar = New System.Windows.Forms.ComboBox()
        Me.tumlokasyonlar = New System.Windows.Forms.CheckBox()
        Me.excel = New System.Windows.Forms.Button()
        Me.karpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.toplammasref = New System.Windows.Forms.Label()
        Me.masraf = New System.Windows.Forms.Label()
        Me.karX = New System.Windows.Forms.Label()
        Me.masrafsonrasikar = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.karraporu = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.karpanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.BackColor = System.Drawing.Color.White
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.karpanel, 0, 3)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.anapanel.Size = New System.Drawing.Size(1142, 531)
        Me.anapanel.TabIndex = 0
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 80)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.Size = New System.Drawing.Size(1142, 391)
        Me.grd.TabIndex = 5
        Me.grd.TabStop = False
        '
        'ustpanel
        '
        Me.ustpanel.BackColor = System.Drawing.Color.White
        Me.ustpanel.ColumnCount = 6
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 172.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 172.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.Controls.Add(Me.raporla, 4, 0)
        Me.ustpanel.Controls.Add(Me.t2, 1, 0)
        Me.ustpanel.Controls.Add(Me.t1, 0, 0)
        Me.ustpanel.Controls.Add(Me.lokasyonlar, 2, 0)
        Me.ustpanel.Controls.Add(Me.tumlokasyonlar, 3, 0)
        Me.ustpanel.Controls.Add(Me.excel, 5, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1142, 40)
        Me.ustpanel.TabIndex = 0
        '
        'raporla
        '
        Me.raporla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.raporla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.raporla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporla.ForeColor = System.Drawing.Color.White
        Me.raporla.Location = New System.Drawing.Point(744, 0)
        Me.raporla.Margin = New System.Windows.Forms.Padding(0)
        Me.raporla.Name = "raporla"
        Me.raporla.Size = New System.Drawing.Size(199, 40)
        Me.raporla.TabIndex = 3
        Me.raporla.Text = "Raporla"
        Me.raporla.UseVisualStyleBackColor = False
        '
        't2
        '
        Me.t2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.t2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t2.Location = New System.Drawing.Point(173, 1)
        Me.t2.Margin = New System.Windows.Forms.Padding(1)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(170, 39)
        Me.t2.TabIndex = 1
        '
        't1
        '
        Me.t1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.t1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.t1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t1.Location = New System.Drawing.Point(1, 1)
        Me.t1.Margin = New System.Windows.Forms.Padding(1)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(170, 39)
        Me.t1.TabIndex = 0
        '
        'lokasyonlar
        '
        Me.lokasyonlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lokasyonlar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyonlar.FormattingEnabled = True
        Me.lokasyonlar.Location = New System.Drawing.Point(344, 0)
        Me.lokasyonlar.Margin = New System.Windows.Forms.Padding(0)
        Me.lokasyonlar.Name = "lokasyonlar"
        Me.lokasyonlar.Size = New System.Drawing.Size(200, 35)
        Me.lokasyonlar.TabIndex = 6
        '
        'tumlokasyonlar
        '
        Me.tumlokasyonlar.AutoSize = True
        Me.tumlokasyonlar.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tumlokasyonlar.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tumlokasyonlar.Checked = True
        Me.tumlokasyonlar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tumlokasyonlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tumlokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.tumlokasyonlar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tumlokasyonlar.ForeColor = System.Drawing.Color.White
        Me.tumlokasyonlar.Location = New System.Drawing.Point(548, 2)
        Me.tumlokasyonlar.Margin = New System.Windows.Forms.Padding(4, 2, 2, 2)
        Me.tumlokasyonlar.Name = "tumlokasyonlar"
        Me.tumlokasyonlar.Size = New System.Drawing.Size(194, 36)
        Me.tumlokasyonlar.TabIndex = 7
        Me.tumlokasyonlar.Text = "Tüm Depolar"
        Me.tumlokasyonlar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tumlokasyonlar.UseCompatibleTextRendering = True
        Me.tumlokasyonlar.UseVisualStyleBackColor = False
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(943, 0)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(199, 40)
        Me.excel.TabIndex = 8
        Me.excel.Text = "excel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'karpanel
        '
        Me.karpanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.karpanel.ColumnCount = 2
        Me.karpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 79.57746!))
        Me.karpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.42253!))
        Me.karpanel.Controls.Add(Me.toplammasref, 0, 0)
        Me.karpanel.Controls.Add(Me.masraf, 1, 0)
        Me.karpanel.Controls.Add(Me.karX, 1, 1)
        Me.karpanel.Controls.Add(Me.masrafsonrasikar, 0, 1)
        Me.karpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karpanel.Location = New System.Drawing.Point(0, 471)
        Me.karpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.karpanel.Name = "karpanel"
        Me.karpanel.RowCount = 2
        Me.karpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.karpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.karpanel.Size = New System.Drawing.Size(1142, 60)
        Me.karpanel.TabIndex = 7
        '
        'toplammasref
        '
        Me.toplammasref.AutoSize = True
        Me.toplammasref.BackColor = System.Drawing.Color.RoyalBlue
        Me.toplammasref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.toplammasref.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.toplammasref.ForeColor = System.Drawing.Color.White
        Me.toplammasref.Location = New System.Drawing.Point(1, 1)
        Me.toplammasref.Margin = New System.Windows.Forms.Padding(0)
        Me.toplammasref.Name = "toplammasref"
        Me.toplammasref.Size = New System.Drawing.Size(906, 28)
        Me.toplammasref.TabIndex = 0
        Me.toplammasref.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'masraf
        '
        Me.masraf.AutoSize = True
        Me.masraf.BackColor = System.Drawing.Color.RoyalBlue
        Me.masraf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.masraf.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.masraf.ForeColor = System.Drawing.Color.White
        Me.masraf.Location = New System.Drawing.Point(908, 1)
        Me.masraf.Margin = New System.Windows.Forms.Padding(0)
        Me.masraf.Name = "masraf"
        Me.masraf.Size = New System.Drawing.Size(233, 28)
        Me.masraf.TabIndex = 1
        Me.masraf.Text = "0.00"
        Me.masraf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'karX
        '
        Me.karX.AutoSize = True
        Me.karX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karX.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.karX.ForeColor = System.Drawing.Color.White
        Me.karX.Location = New System.Drawing.Point(908, 30)
        Me.karX.Margin = New System.Windows.Forms.Padding(0)
        Me.karX.Name = "karX"
        Me.karX.Size = New System.Drawing.Size(233, 29)
        Me.karX.TabIndex = 2
        Me.karX.Text = "0.00"
        Me.karX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'masrafsonrasikar
        '
        Me.masrafsonrasikar.AutoSize = True
        Me.masrafsonrasikar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.masrafsonrasikar.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.masrafsonrasikar.ForeColor = System.Drawing.Color.White
        Me.masrafsonrasikar.Location = New System.Drawing.Point(1, 30)
        Me.masrafsonrasikar.Margin = New System.Windows.Forms.Padding(0)
        Me.masrafsonrasikar.Name = "masrafsonrasikar"
        Me.masrafsonrasikar.Size = New System.Drawing.Size(906, 29)
        Me.masrafsonrasikar.TabIndex = 3
        Me.masrafsonrasikar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.karraporu, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1142, 40)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(942, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'karraporu
        '
        Me.karraporu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.karraporu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.karraporu.Image = CType(resources.GetObject("karraporu.Image"), System.Drawing.Image)
        Me.karraporu.Location = New System.Drawing.Point(0, 0)
        Me.karraporu.Margin = New System.Windows.Forms.Padding(0)
        Me.karraporu.Name = "karraporu"
        Me.karraporu.Size = New System.Drawing.Size(942, 40)
        Me.karraporu.TabIndex = 7
        Me.karraporu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'karraporuFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1142, 531)
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "karraporuFrm"
        Me.Text = "karraporu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.karpanel.ResumeLayout(False)
        Me.karpanel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents t1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents t2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents raporla As System.Windows.Forms.Button
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents tumlokasyonlar As System.Windows.Forms.CheckBox
    Friend WithEvents karpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents toplammasref As System.Windows.Forms.Label
    Friend WithEvents masraf As System.Windows.Forms.Label
    Friend WithEvents karX As System.Windows.Forms.Label
    Friend WithEvents masrafsonrasikar As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents karraporu As System.Windows.Forms.Label
    Friend WithEvents excel As System.Windows.Forms.Button
End Class
