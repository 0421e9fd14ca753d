<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stokMenuFRM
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stokMenuFRM))
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.STOKID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BARKOD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ADI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fiyat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SECILIMI = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.menulistesi = New System.Windows.Forms.Button()
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.anaurun = New System.Windows.Forms.Label()
        Me.anastokadi = New System.Windows.Forms.TextBox()
        Me.kayit = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.yeni = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.stokmenu = New System.Windows.Forms.Label()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ustpanel.SuspendLayout()
        Me.anapanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowDrop = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID, Me.BARKOD, Me.ADI, Me.MIKTAR, Me.fiyat, Me.SECILIMI})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 80)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd.Size = New System.Drawing.Size(984, 491)
        Me.grd.TabIndex = 5
        '
        'STOKID
        '
        Me.STOKID.Frozen = True
        Me.STOKID.HeaderText = "STOKID"
        Me.STOKID.Name = "STOKID"
        Me.STOKID.Visible = False
        Me.STOKID.Width = 70
        '
        'BARKOD
        '
        Me.BARKOD.Frozen = True
        Me.BARKOD.HeaderText = "barkod"
        Me.BARKOD.MaxInputLength = 20
        Me.BARKOD.Name = "BARKOD"
        Me.BARKOD.Width = 130
        '
        'ADI
        '
        Me.ADI.Frozen = True
        Me.ADI.HeaderText = "adi"
        Me.ADI.MaxInputLength = 150
        Me.ADI.Name = "ADI"
        Me.ADI.Width = 300
        '
        'MIKTAR
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.MIKTAR.DefaultCellStyle = DataGridViewCellStyle5
        Me.MIKTAR.Frozen = True
        Me.MIKTAR.HeaderText = "miktar"
        Me.MIKTAR.MaxInputLength = 20
        Me.MIKTAR.Name = "MIKTAR"
        '
        'fiyat
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0.00"
        Me.fiyat.DefaultCellStyle = DataGridViewCellStyle1
        Me.fiyat.HeaderText = "ekfiyat"
        Me.fiyat.MaxInputLength = 20
        Me.fiyat.Name = "fiyat"
        '
        'SECILIMI
        '
        Me.SECILIMI.HeaderText = "secilebilirurun"
        Me.SECILIMI.Name = "SECILIMI"
        Me.SECILIMI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SECILIMI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'menulistesi
        '
        Me.menulistesi.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.menulistesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.menulistesi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.menulistesi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.menulistesi.ForeColor = System.Drawing.Color.White
        Me.menulistesi.Location = New System.Drawing.Point(0, 0)
        Me.menulistesi.Margin = New System.Windows.Forms.Padding(0)
        Me.menulistesi.Name = "menulistesi"
        Me.menulistesi.Size = New System.Drawing.Size(246, 40)
        Me.menulistesi.TabIndex = 10
        Me.menulistesi.Text = "menu listesi"
        Me.menulistesi.UseVisualStyleBackColor = False
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 2
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Controls.Add(Me.anaurun, 0, 0)
        Me.ustpanel.Controls.Add(Me.anastokadi, 1, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 1
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Size = New System.Drawing.Size(984, 40)
        Me.ustpanel.TabIndex = 1
        '
        'anaurun
        '
        Me.anaurun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaurun.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.anaurun.Image = CType(resources.GetObject("anaurun.Image"), System.Drawing.Image)
        Me.anaurun.Location = New System.Drawing.Point(0, 0)
        Me.anaurun.Margin = New System.Windows.Forms.Padding(0)
        Me.anaurun.Name = "anaurun"
        Me.anaurun.Size = New System.Drawing.Size(201, 40)
        Me.anaurun.TabIndex = 261
        Me.anaurun.Text = "Label1"
        Me.anaurun.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'anastokadi
        '
        Me.anastokadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anastokadi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.anastokadi.Location = New System.Drawing.Point(204, 3)
        Me.anastokadi.Name = "anastokadi"
        Me.anastokadi.Size = New System.Drawing.Size(777, 35)
        Me.anastokadi.TabIndex = 262
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.Location = New System.Drawing.Point(738, 0)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(246, 40)
        Me.kayit.TabIndex = 7
        Me.kayit.Text = "kayit"
        Me.kayit.UseVisualStyleBackColor = False
        '
        'sil
        '
        Me.sil.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ForeColor = System.Drawing.Color.White
        Me.sil.Location = New System.Drawing.Point(492, 0)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(246, 40)
        Me.sil.TabIndex = 6
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.Size = New System.Drawing.Size(984, 611)
        Me.anapanel.TabIndex = 263
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kayit, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.sil, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.yeni, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.menulistesi, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 571)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 40)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.Location = New System.Drawing.Point(246, 0)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(246, 40)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.stokmenu, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(984, 40)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(784, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokmenu
        '
        Me.stokmenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.stokmenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stokmenu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.stokmenu.Image = CType(resources.GetObject("stokmenu.Image"), System.Drawing.Image)
        Me.stokmenu.Location = New System.Drawing.Point(0, 0)
        Me.stokmenu.Margin = New System.Windows.Forms.Padding(0)
        Me.stokmenu.Name = "stokmenu"
        Me.stokmenu.Size = New System.Drawing.Size(784, 40)
        Me.stokmenu.TabIndex = 7
        Me.stokmenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'stokMenuFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "stokMenuFRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.anapanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents menulistesi As System.Windows.Forms.Button
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anaurun As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anastokadi As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents stokmenu As System.Windows.Forms.Label
    Friend WithEvents STOKID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fiyat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SECILIMI As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
