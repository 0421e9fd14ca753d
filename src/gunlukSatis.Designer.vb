<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gunlukSatis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gunlukSatis))
        Me.anaPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.kasadakipara = New System.Windows.Forms.Label()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.xyazdirurunlu = New System.Windows.Forms.Button()
        Me.zyazdirurunsuz = New System.Windows.Forms.Button()
        Me.zyazdir = New System.Windows.Forms.Button()
        Me.xyazdirurunsuz = New System.Windows.Forms.Button()
        Me.excel = New System.Windows.Forms.Button()
        Me.agrd = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.raporlar = New System.Windows.Forms.Label()
        Me.zler = New System.Windows.Forms.DataGridView()
        Me.ogrd = New System.Windows.Forms.DataGridView()
        Me.anaPanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        CType(Me.agrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.zler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ogrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'anaPanel
        '
        Me.anaPanel.ColumnCount = 1
        Me.anaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaPanel.Controls.Add(Me.kasadakipara, 0, 6)
        Me.anaPanel.Controls.Add(Me.grd, 0, 2)
        Me.anaPanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anaPanel.Controls.Add(Me.agrd, 0, 3)
        Me.anaPanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anaPanel.Controls.Add(Me.zler, 0, 5)
        Me.anaPanel.Controls.Add(Me.ogrd, 0, 4)
        Me.anaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaPanel.Location = New System.Drawing.Point(0, 0)
        Me.anaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anaPanel.Name = "anaPanel"
        Me.anaPanel.RowCount = 7
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.Size = New System.Drawing.Size(1021, 504)
        Me.anaPanel.TabIndex = 0
        '
        'kasadakipara
        '
        Me.kasadakipara.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasadakipara.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasadakipara.ForeColor = System.Drawing.Color.Red
        Me.kasadakipara.Image = CType(resources.GetObject("kasadakipara.Image"), System.Drawing.Image)
        Me.kasadakipara.Location = New System.Drawing.Point(0, 461)
        Me.kasadakipara.Margin = New System.Windows.Forms.Padding(0)
        Me.kasadakipara.Name = "kasadakipara"
        Me.kasadakipara.Size = New System.Drawing.Size(1021, 43)
        Me.kasadakipara.TabIndex = 7
        Me.kasadakipara.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grd.MultiSelect = False
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(1021, 172)
        Me.grd.TabIndex = 0
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 5
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ustpanel.Controls.Add(Me.xyazdirurunlu, 0, 0)
        Me.ustpanel.Controls.Add(Me.zyazdirurunsuz, 0, 0)
        Me.ustpanel.Controls.Add(Me.zyazdir, 0, 0)
        Me.ustpanel.Controls.Add(Me.xyazdirurunsuz, 2, 0)
        Me.ustpanel.Controls.Add(Me.excel, 4, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1021, 40)
        Me.ustpanel.TabIndex = 1
        '
        'xyazdirurunlu
        '
        Me.xyazdirurunlu.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.xyazdirurunlu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xyazdirurunlu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.xyazdirurunlu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.xyazdirurunlu.ForeColor = System.Drawing.Color.White
        Me.xyazdirurunlu.Location = New System.Drawing.Point(408, 0)
        Me.xyazdirurunlu.Margin = New System.Windows.Forms.Padding(0)
        Me.xyazdirurunlu.Name = "xyazdirurunlu"
        Me.xyazdirurunlu.Size = New System.Drawing.Size(204, 40)
        Me.xyazdirurunlu.TabIndex = 4
        Me.xyazdirurunlu.Tag = "0"
        Me.xyazdirurunlu.UseVisualStyleBackColor = False
        '
        'zyazdirurunsuz
        '
        Me.zyazdirurunsuz.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.zyazdirurunsuz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zyazdirurunsuz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.zyazdirurunsuz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.zyazdirurunsuz.ForeColor = System.Drawing.Color.White
        Me.zyazdirurunsuz.Location = New System.Drawing.Point(204, 0)
        Me.zyazdirurunsuz.Margin = New System.Windows.Forms.Padding(0)
        Me.zyazdirurunsuz.Name = "zyazdirurunsuz"
        Me.zyazdirurunsuz.Size = New System.Drawing.Size(204, 40)
        Me.zyazdirurunsuz.TabIndex = 3
        Me.zyazdirurunsuz.UseVisualStyleBackColor = False
        '
        'zyazdir
        '
        Me.zyazdir.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.zyazdir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zyazdir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.zyazdir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.zyazdir.ForeColor = System.Drawing.Color.White
        Me.zyazdir.Location = New System.Drawing.Point(0, 0)
        Me.zyazdir.Margin = New System.Windows.Forms.Padding(0)
        Me.zyazdir.Name = "zyazdir"
        Me.zyazdir.Size = New System.Drawing.Size(204, 40)
        Me.zyazdir.TabIndex = 0
        Me.zyazdir.UseVisualStyleBackColor = False
        '
        'xyazdirurunsuz
        '
        Me.xyazdirurunsuz.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.xyazdirurunsuz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xyazdirurunsuz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.xyazdirurunsuz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.xyazdirurunsuz.ForeColor = System.Drawing.Color.White
        Me.xyazdirurunsuz.Location = New System.Drawing.Point(612, 0)
        Me.xyazdirurunsuz.Margin = New System.Windows.Forms.Padding(0)
        Me.xyazdirurunsuz.Name = "xyazdirurunsuz"
        Me.xyazdirurunsuz.Size = New System.Drawing.Size(204, 40)
        Me.xyazdirurunsuz.TabIndex = 2
        Me.xyazdirurunsuz.Tag = "0"
        Me.xyazdirurunsuz.UseVisualStyleBackColor = False
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(816, 0)
        Me.excel.Margin = New System.Windows.Forms.Padding(0)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(205, 40)
        Me.excel.TabIndex = 5
        Me.excel.Tag = "0"
        Me.excel.UseVisualStyleBackColor = False
        '
        'agrd
        '
        Me.agrd.AllowUserToAddRows = False
        Me.agrd.BackgroundColor = System.Drawing.Color.White
        Me.agrd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.agrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.agrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agrd.Location = New System.Drawing.Point(0, 252)
        Me.agrd.Margin = New System.Windows.Forms.Padding(0)
        Me.agrd.MultiSelect = False
        Me.agrd.Name = "agrd"
        Me.agrd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.agrd.Size = New System.Drawing.Size(1021, 76)
        Me.agrd.TabIndex = 4
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.raporlar, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1021, 40)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(821, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 7
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'raporlar
        '
        Me.raporlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporlar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporlar.Image = CType(resources.GetObject("raporlar.Image"), System.Drawing.Image)
        Me.raporlar.Location = New System.Drawing.Point(0, 0)
        Me.raporlar.Margin = New System.Windows.Forms.Padding(0)
        Me.raporlar.Name = "raporlar"
        Me.raporlar.Size = New System.Drawing.Size(821, 40)
        Me.raporlar.TabIndex = 6
        Me.raporlar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'zler
        '
        Me.zler.AllowUserToAddRows = False
        Me.zler.BackgroundColor = System.Drawing.Color.White
        Me.zler.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.zler.ColumnHeadersHeight = 30
        Me.zler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zler.Location = New System.Drawing.Point(0, 404)
        Me.zler.Margin = New System.Windows.Forms.Padding(0)
        Me.zler.MultiSelect = False
        Me.zler.Name = "zler"
        Me.zler.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.zler.Size = New System.Drawing.Size(1021, 57)
        Me.zler.TabIndex = 2
        '
        'ogrd
        '
        Me.ogrd.AllowUserToAddRows = False
        Me.ogrd.BackgroundColor = System.Drawing.Color.White
        Me.ogrd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ogrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ogrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ogrd.Location = New System.Drawing.Point(0, 328)
        Me.ogrd.Margin = New System.Windows.Forms.Padding(0)
        Me.ogrd.MultiSelect = False
        Me.ogrd.Name = "ogrd"
        Me.ogrd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ogrd.Size = New System.Drawing.Size(1021, 76)
        Me.ogrd.TabIndex = 6
        '
        'gunlukSatis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1021, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.anaPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gunlukSatis"
        Me.Text = "gunlukSatis"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anaPanel.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        CType(Me.agrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.zler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ogrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anaPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents zyazdir As System.Windows.Forms.Button
    Friend WithEvents xyazdirurunsuz As System.Windows.Forms.Button
    Friend WithEvents zler As System.Windows.Forms.DataGridView
    Friend WithEvents xyazdirurunlu As System.Windows.Forms.Button
    Friend WithEvents zyazdirurunsuz As System.Windows.Forms.Button
    Friend WithEvents agrd As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents raporlar As System.Windows.Forms.Label
    Friend WithEvents excel As System.Windows.Forms.Button
    Friend WithEvents ogrd As System.Windows.Forms.DataGridView
    Friend WithEvents kasadakipara As System.Windows.Forms.Label
End Class
