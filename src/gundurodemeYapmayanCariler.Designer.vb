<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gundurodemeYapmayanCariler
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gundurodemeYapmayanCariler))
        Me.raporla = New System.Windows.Forms.Button()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.gun = New System.Windows.Forms.TextBox()
        Me.excel = New System.Windows.Forms.Button()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.gundurodemeyapmayancarilerbtn = New System.Windows.Forms.Label()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.anapanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'raporla
        '
        Me.raporla.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.raporla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.raporla.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.raporla.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.raporla.ForeColor = System.Drawing.Color.White
        Me.raporla.Location = New System.Drawing.Point(76, 1)
        Me.raporla.Margin = New System.Windows.Forms.Padding(1)
        Me.raporla.Name = "raporla"
        Me.raporla.Size = New System.Drawing.Size(434, 38)
        Me.raporla.TabIndex = 3
        Me.raporla.Text = "Raporla"
        Me.raporla.UseVisualStyleBackColor = False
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
        Me.grd.Size = New System.Drawing.Size(948, 543)
        Me.grd.TabIndex = 5
        Me.grd.TabStop = False
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 3
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.Controls.Add(Me.raporla, 1, 0)
        Me.ustpanel.Controls.Add(Me.gun, 0, 0)
        Me.ustpanel.Controls.Add(Me.excel, 2, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(948, 40)
        Me.ustpanel.TabIndex = 0
        '
        'gun
        '
        Me.gun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gun.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gun.Location = New System.Drawing.Point(3, 3)
        Me.gun.Name = "gun"
        Me.gun.Size = New System.Drawing.Size(69, 35)
        Me.gun.TabIndex = 6
        Me.gun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'excel
        '
        Me.excel.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.excel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.excel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.excel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.excel.ForeColor = System.Drawing.Color.White
        Me.excel.Location = New System.Drawing.Point(512, 1)
        Me.excel.Margin = New System.Windows.Forms.Padding(1)
        Me.excel.Name = "excel"
        Me.excel.Size = New System.Drawing.Size(435, 38)
        Me.excel.TabIndex = 7
        Me.excel.Text = "excel"
        Me.excel.UseVisualStyleBackColor = False
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Size = New System.Drawing.Size(948, 623)
        Me.anapanel.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.gundurodemeyapmayancarilerbtn, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(948, 40)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(748, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gundurodemeyapmayancarilerbtn
        '
        Me.gundurodemeyapmayancarilerbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gundurodemeyapmayancarilerbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gundurodemeyapmayancarilerbtn.Image = CType(resources.GetObject("gundurodemeyapmayancarilerbtn.Image"), System.Drawing.Image)
        Me.gundurodemeyapmayancarilerbtn.Location = New System.Drawing.Point(0, 0)
        Me.gundurodemeyapmayancarilerbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.gundurodemeyapmayancarilerbtn.Name = "gundurodemeyapmayancarilerbtn"
        Me.gundurodemeyapmayancarilerbtn.Size = New System.Drawing.Size(748, 40)
        Me.gundurodemeyapmayancarilerbtn.TabIndex = 7
        Me.gundurodemeyapmayancarilerbtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gundurodemeYapmayanCariler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(948, 623)
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "gundurodemeYapmayanCariler"
        Me.Text = "gundurodemeYapmayanCariler"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.anapanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents raporla As System.Windows.Forms.Button
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gun As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents gundurodemeyapmayancarilerbtn As System.Windows.Forms.Label
    Friend WithEvents excel As System.Windows.Forms.Button
End Class
