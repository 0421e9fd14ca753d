<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rezervasyon_liste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rezervasyon_liste))
        Me.anapnl = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.secilirezarvasyonuac = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.rezervasyonliste = New System.Windows.Forms.Label()
        Me.rezervasyoniptal = New System.Windows.Forms.Button()
        Me.anapnl.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapnl
        '
        Me.anapnl.BackColor = System.Drawing.Color.White
        Me.anapnl.ColumnCount = 1
        Me.anapnl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapnl.Controls.Add(Me.grd, 0, 2)
        Me.anapnl.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapnl.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapnl.Location = New System.Drawing.Point(0, 0)
        Me.anapnl.Margin = New System.Windows.Forms.Padding(0)
        Me.anapnl.Name = "anapnl"
        Me.anapnl.RowCount = 3
        Me.anapnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapnl.Size = New System.Drawing.Size(1020, 512)
        Me.anapnl.TabIndex = 0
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
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(1020, 432)
        Me.grd.TabIndex = 2
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 2
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.Controls.Add(Me.rezervasyoniptal, 0, 0)
        Me.ustpanel.Controls.Add(Me.secilirezarvasyonuac, 0, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1020, 40)
        Me.ustpanel.TabIndex = 3
        '
        'secilirezarvasyonuac
        '
        Me.secilirezarvasyonuac.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.secilirezarvasyonuac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.secilirezarvasyonuac.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.secilirezarvasyonuac.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.secilirezarvasyonuac.ForeColor = System.Drawing.Color.White
        Me.secilirezarvasyonuac.Location = New System.Drawing.Point(0, 0)
        Me.secilirezarvasyonuac.Margin = New System.Windows.Forms.Padding(0)
        Me.secilirezarvasyonuac.Name = "secilirezarvasyonuac"
        Me.secilirezarvasyonuac.Size = New System.Drawing.Size(510, 40)
        Me.secilirezarvasyonuac.TabIndex = 5
        Me.secilirezarvasyonuac.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rezervasyonliste, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1020, 40)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(820, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 6
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rezervasyonliste
        '
        Me.rezervasyonliste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezervasyonliste.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rezervasyonliste.Image = CType(resources.GetObject("rezervasyonliste.Image"), System.Drawing.Image)
        Me.rezervasyonliste.Location = New System.Drawing.Point(0, 0)
        Me.rezervasyonliste.Margin = New System.Windows.Forms.Padding(0)
        Me.rezervasyonliste.Name = "rezervasyonliste"
        Me.rezervasyonliste.Size = New System.Drawing.Size(820, 40)
        Me.rezervasyonliste.TabIndex = 5
        Me.rezervasyonliste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rezervasyoniptal
        '
        Me.rezervasyoniptal.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rezervasyoniptal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rezervasyoniptal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rezervasyoniptal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.rezervasyoniptal.ForeColor = System.Drawing.Color.White
        Me.rezervasyoniptal.Location = New System.Drawing.Point(510, 0)
        Me.rezervasyoniptal.Margin = New System.Windows.Forms.Padding(0)
        Me.rezervasyoniptal.Name = "rezervasyoniptal"
        Me.rezervasyoniptal.Size = New System.Drawing.Size(510, 40)
        Me.rezervasyoniptal.TabIndex = 6
        Me.rezervasyoniptal.UseVisualStyleBackColor = False
        '
        'rezervasyon_liste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1020, 512)
        Me.Controls.Add(Me.anapnl)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "rezervasyon_liste"
        Me.Text = "rezervasyon_liste"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapnl.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapnl As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents secilirezarvasyonuac As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents rezervasyonliste As System.Windows.Forms.Label
    Friend WithEvents rezervasyoniptal As System.Windows.Forms.Button
End Class
