<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokEnvanter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokEnvanter))
        Me.anaPanet = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.lokasyonlar = New System.Windows.Forms.ComboBox()
        Me.raporla = New System.Windows.Forms.Button()
        Me.tumlokasyonlar = New System.Windows.Forms.CheckBox()
        Me.excel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.stokenvanterbtn = New System.Windows.Forms.Label()
        Me.anaPanet.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustPanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'anaPanet
        '
        Me.anaPanet.BackColor = System.Drawing.Color.White
        Me.anaPanet.ColumnCount = 1
        Me.anaPanet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaPanet.Controls.Add(Me.grd, 0, 2)
        Me.anaPanet.Controls.Add(Me.ustPanel, 0, 1)
        Me.anaPanet.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anaPanet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaPanet.Location = New System.Drawing.Point(0, 0)
        Me.anaPanet.Name = "anaPanet"
        Me.anaPanet.RowCount = 3
        Me.anaPanet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaPanet.Size = New System.Drawing.Size(668, 418)
        Me.anaPanet.TabIndex = 0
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
        Me.grd.Size = New System.Drawing.Size(668, 338)
        Me.grd.TabIndex = 4
        Me.grd.TabStop = False
        '
        'ustPanel
        '
        Me.ustPanel.BackColor = System.Drawing.Color.White
        Me.ustPanel.ColumnCount = 4
        Me.ustPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.ustPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustPanel.Controls.Add(Me.lokasyonlar, 0, 0)
        Me.ustPanel.Controls.Add(Me.raporla, 2, 0)
        Me.ustPanel.Controls.Add(Me.tumlokasyonlar, 1, 0)
        Me.ustPanel.Controls.Add(Me.excel, 3, 0)
        Me.ustPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustPanel.Location = New System.Drawing.Point(0, 40)
        Me.ustPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustPanel.Name = "ustPanel"
        Me.ustPanel.RowCount = 1
        Me.ustPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustPanel.Size = New System.Drawing.Size(668, 40)
        Me.ustPanel.TabIndex = 0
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
        Me.lokasyonlar.TabIndex = 5
        '
        'raporla
        '
        Me.raporla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.raporla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.raporla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporla.ForeColor = System.Drawing.Color.White
        Me.raporla.Location = New System.Drawing.Point(400, 0)
        Me.raporla.Margin = New System.Windows.Forms.Padding(0)
        Me.raporla.Name = "raporla"
        Me.raporla.Size = New System.Drawing.Size(134, 40)
        Me.raporla.TabIndex = 2
        Me.raporla.Text = "Raporla"
        Me.raporla.UseVisualStyleBackColor = False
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
        Me.tumlokasyonlar.TabIndex = 1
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
        Me.excel.Location = New System.Drawing.Point(534, 0)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(134, 40)
        Me.excel.TabIndex = 6
        Me.excel.Text = "excel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.stokenvanterbtn, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(668, 40)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(468, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 7
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokenvanterbtn
        '
        Me.stokenvanterbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stokenvanterbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokenvanterbtn.Image = CType(resources.GetObject("stokenvanterbtn.Image"), System.Drawing.Image)
        Me.stokenvanterbtn.Location = New System.Drawing.Point(0, 0)
        Me.stokenvanterbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.stokenvanterbtn.Name = "stokenvanterbtn"
        Me.stokenvanterbtn.Size = New System.Drawing.Size(468, 40)
        Me.stokenvanterbtn.TabIndex = 6
        Me.stokenvanterbtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokEnvanter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(668, 418)
        Me.Controls.Add(Me.anaPanet)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "stokEnvanter"
        Me.Text = "stokEnvanter"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anaPanet.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustPanel.ResumeLayout(False)
        Me.ustPanel.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anaPanet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ustPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lokasyonlar As System.Windows.Forms.ComboBox
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents raporla As System.Windows.Forms.Button
    Friend WithEvents tumlokasyonlar As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents stokenvanterbtn As System.Windows.Forms.Label
    Friend WithEvents excel As Button
End Class
