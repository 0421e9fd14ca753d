<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class encoksatilanlarvb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(encoksatilanlarvb))
        Me.tumlokasyonlar = New System.Windows.Forms.CheckBox()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lokasyonlar = New System.Windows.Forms.ComboBox()
        Me.bugun = New System.Windows.Forms.Button()
        Me.buhafta = New System.Windows.Forms.Button()
        Me.buay = New System.Windows.Forms.Button()
        Me.buyil = New System.Windows.Forms.Button()
        Me.excel = New System.Windows.Forms.Button()
        Me.ustustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.encoksatilanlarbtn = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.ustustpanel.SuspendLayout()
        Me.SuspendLayout()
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
        Me.tumlokasyonlar.Location = New System.Drawing.Point(204, 2)
        Me.tumlokasyonlar.Margin = New System.Windows.Forms.Padding(4, 2, 2, 2)
        Me.tumlokasyonlar.Name = "tumlokasyonlar"
        Me.tumlokasyonlar.Size = New System.Drawing.Size(194, 36)
        Me.tumlokasyonlar.TabIndex = 7
        Me.tumlokasyonlar.Text = "Tüm Depolar"
        Me.tumlokasyonlar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tumlokasyonlar.UseCompatibleTextRendering = True
        Me.tumlokasyonlar.UseVisualStyleBackColor = False
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.ustustpanel, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Size = New System.Drawing.Size(1120, 597)
        Me.anapanel.TabIndex = 3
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
        Me.grd.Size = New System.Drawing.Size(1120, 517)
        Me.grd.TabIndex = 5
        Me.grd.TabStop = False
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 7
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.Controls.Add(Me.lokasyonlar, 0, 0)
        Me.ustpanel.Controls.Add(Me.tumlokasyonlar, 1, 0)
        Me.ustpanel.Controls.Add(Me.bugun, 2, 0)
        Me.ustpanel.Controls.Add(Me.buhafta, 3, 0)
        Me.ustpanel.Controls.Add(Me.buay, 4, 0)
        Me.ustpanel.Controls.Add(Me.buyil, 5, 0)
        Me.ustpanel.Controls.Add(Me.excel, 6, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1120, 40)
        Me.ustpanel.TabIndex = 0
        '
        'lokasyonlar
        '
        Me.lokasyonlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lokasyonlar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lokasyonlar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lokasyonlar.FormattingEnabled = True
        Me.lokasyonlar.Location = New System.Drawing.Point(0, 0)
        Me.lokasyonlar.Margin = New System.Windows.Forms.Padding(0)
        Me.lokasyonlar.Name = "lokasyonlar"
        Me.lokasyonlar.Size = New System.Drawing.Size(200, 35)
        Me.lokasyonlar.TabIndex = 8
        '
        'bugun
        '
        Me.bugun.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bugun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bugun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bugun.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.bugun.ForeColor = System.Drawing.Color.White
        Me.bugun.Location = New System.Drawing.Point(400, 0)
        Me.bugun.Margin = New System.Windows.Forms.Padding(0)
        Me.bugun.Name = "bugun"
        Me.bugun.Size = New System.Drawing.Size(144, 40)
        Me.bugun.TabIndex = 3
        Me.bugun.Text = "Bugün"
        Me.bugun.UseVisualStyleBackColor = False
        '
        'buhafta
        '
        Me.buhafta.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.buhafta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buhafta.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buhafta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.buhafta.ForeColor = System.Drawing.Color.White
        Me.buhafta.Location = New System.Drawing.Point(544, 0)
        Me.buhafta.Margin = New System.Windows.Forms.Padding(0)
        Me.buhafta.Name = "buhafta"
        Me.buhafta.Size = New System.Drawing.Size(144, 40)
        Me.buhafta.TabIndex = 10
        Me.buhafta.Text = "Bu Hafta"
        Me.buhafta.UseVisualStyleBackColor = False
        '
        'buay
        '
        Me.buay.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.buay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.buay.ForeColor = System.Drawing.Color.White
        Me.buay.Location = New System.Drawing.Point(688, 0)
        Me.buay.Margin = New System.Windows.Forms.Padding(0)
        Me.buay.Name = "buay"
        Me.buay.Size = New System.Drawing.Size(144, 40)
        Me.buay.TabIndex = 9
        Me.buay.Text = "Bu Ay"
        Me.buay.UseVisualStyleBackColor = False
        '
        'buyil
        '
        Me.buyil.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.buyil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buyil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buyil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.buyil.ForeColor = System.Drawing.Color.White
        Me.buyil.Location = New System.Drawing.Point(832, 0)
        Me.buyil.Margin = New System.Windows.Forms.Padding(0)
        Me.buyil.Name = "buyil"
        Me.buyil.Size = New System.Drawing.Size(144, 40)
        Me.buyil.TabIndex = 11
        Me.buyil.Text = "Bu Yıl"
        Me.buyil.UseVisualStyleBackColor = False
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(976, 0)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(144, 40)
        Me.excel.TabIndex = 12
        Me.excel.Text = "excel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'ustustpanel
        '
        Me.ustustpanel.ColumnCount = 2
        Me.ustustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustustpanel.Controls.Add(Me.kapat, 0, 0)
        Me.ustustpanel.Controls.Add(Me.encoksatilanlarbtn, 0, 0)
        Me.ustustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustustpanel.Location = New System.Drawing.Point(0, 0)
        Me.ustustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustustpanel.Name = "ustustpanel"
        Me.ustustpanel.RowCount = 1
        Me.ustustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustustpanel.Size = New System.Drawing.Size(1120, 40)
        Me.ustustpanel.TabIndex = 6
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(920, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'encoksatilanlarbtn
        '
        Me.encoksatilanlarbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.encoksatilanlarbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.encoksatilanlarbtn.Image = CType(resources.GetObject("encoksatilanlarbtn.Image"), System.Drawing.Image)
        Me.encoksatilanlarbtn.Location = New System.Drawing.Point(0, 0)
        Me.encoksatilanlarbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.encoksatilanlarbtn.Name = "encoksatilanlarbtn"
        Me.encoksatilanlarbtn.Size = New System.Drawing.Size(920, 40)
        Me.encoksatilanlarbtn.TabIndex = 7
        Me.encoksatilanlarbtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'encoksatilanlarvb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1120, 597)
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "encoksatilanlarvb"
        Me.Text = "encoksatilanlarvb"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.ustustpanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tumlokasyonlar As System.Windows.Forms.CheckBox
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents bugun As System.Windows.Forms.Button
    Friend WithEvents buhafta As System.Windows.Forms.Button
    Friend WithEvents buay As System.Windows.Forms.Button
    Friend WithEvents buyil As System.Windows.Forms.Button
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents ustustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents encoksatilanlarbtn As System.Windows.Forms.Label
    Friend WithEvents excel As System.Windows.Forms.Button
End Class
