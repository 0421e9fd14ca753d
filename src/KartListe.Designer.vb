<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kartListe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kartListe))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.sagpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.secilikartiDuzelt = New System.Windows.Forms.Button()
        Me.yenikart = New System.Windows.Forms.Button()
        Me.extre = New System.Windows.Forms.Button()
        Me.Sil = New System.Windows.Forms.Button()
        Me.duzelt = New System.Windows.Forms.Button()
        Me.yenihesaphareketi = New System.Windows.Forms.Button()
        Me.yenifis = New System.Windows.Forms.Button()
        Me.listePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.detay_grd = New System.Windows.Forms.DataGridView()
        Me.fis_detay = New System.Windows.Forms.DataGridView()
        Me.ara = New System.Windows.Forms.TextBox()
        Me.harfler = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.kartlar = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        Me.sagpanel.SuspendLayout()
        Me.listePanel.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.detay_grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fis_detay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 2
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.sagpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.listePanel, 1, 1)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 2
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Size = New System.Drawing.Size(1249, 672)
        Me.anapanel.TabIndex = 0
        '
        'sagpanel
        '
        Me.sagpanel.ColumnCount = 1
        Me.sagpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.sagpanel.Controls.Add(Me.secilikartiDuzelt, 0, 1)
        Me.sagpanel.Controls.Add(Me.yenikart, 0, 0)
        Me.sagpanel.Controls.Add(Me.extre, 0, 2)
        Me.sagpanel.Controls.Add(Me.Sil, 0, 6)
        Me.sagpanel.Controls.Add(Me.duzelt, 0, 5)
        Me.sagpanel.Controls.Add(Me.yenihesaphareketi, 0, 3)
        Me.sagpanel.Controls.Add(Me.yenifis, 0, 4)
        Me.sagpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sagpanel.Location = New System.Drawing.Point(0, 40)
        Me.sagpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.sagpanel.Name = "sagpanel"
        Me.sagpanel.RowCount = 7
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50722!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50723!))
        Me.sagpanel.Size = New System.Drawing.Size(120, 632)
        Me.sagpanel.TabIndex = 0
        '
        'secilikartiDuzelt
        '
        Me.secilikartiDuzelt.BackColor = System.Drawing.Color.DarkOrchid
        Me.secilikartiDuzelt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.secilikartiDuzelt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.secilikartiDuzelt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.secilikartiDuzelt.ForeColor = System.Drawing.Color.White
        Me.secilikartiDuzelt.Location = New System.Drawing.Point(0, 90)
        Me.secilikartiDuzelt.Margin = New System.Windows.Forms.Padding(0)
        Me.secilikartiDuzelt.Name = "secilikartiDuzelt"
        Me.secilikartiDuzelt.Size = New System.Drawing.Size(120, 90)
        Me.secilikartiDuzelt.TabIndex = 1
        Me.secilikartiDuzelt.Text = "Seçili Kartı Düzelt"
        Me.secilikartiDuzelt.UseVisualStyleBackColor = False
        '
        'yenikart
        '
        Me.yenikart.BackColor = System.Drawing.Color.DarkOrchid
        Me.yenikart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yenikart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yenikart.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yenikart.ForeColor = System.Drawing.Color.White
        Me.yenikart.Location = New System.Drawing.Point(0, 0)
        Me.yenikart.Margin = New System.Windows.Forms.Padding(0)
        Me.yenikart.Name = "yenikart"
        Me.yenikart.Size = New System.Drawing.Size(120, 90)
        Me.yenikart.TabIndex = 0
        Me.yenikart.Text = "Yeni Kart"
        Me.yenikart.UseVisualStyleBackColor = False
        '
        'extre
        '
        Me.extre.BackColor = System.Drawing.Color.DarkOrchid
        Me.extre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.extre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.extre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.extre.ForeColor = System.Drawing.Color.White
        Me.extre.Location = New System.Drawing.Point(0, 180)
        Me.extre.Margin = New System.Windows.Forms.Padding(0)
        Me.extre.Name = "extre"
        Me.extre.Size = New System.Drawing.Size(120, 90)
        Me.extre.TabIndex = 10
        Me.extre.Text = "extre"
        Me.extre.UseVisualStyleBackColor = False
        '
        'Sil
        '
        Me.Sil.BackColor = System.Drawing.Color.DarkOrchid
        Me.Sil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sil.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Sil.ForeColor = System.Drawing.Color.White
        Me.Sil.Location = New System.Drawing.Point(0, 540)
        Me.Sil.Margin = New System.Windows.Forms.Padding(0)
        Me.Sil.Name = "Sil"
        Me.Sil.Size = New System.Drawing.Size(120, 92)
        Me.Sil.TabIndex = 5
        Me.Sil.Text = "Sil"
        Me.Sil.UseVisualStyleBackColor = False
        '
        'duzelt
        '
        Me.duzelt.BackColor = System.Drawing.Color.DarkOrchid
        Me.duzelt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.duzelt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.duzelt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.duzelt.ForeColor = System.Drawing.Color.White
        Me.duzelt.Location = New System.Drawing.Point(0, 450)
        Me.duzelt.Margin = New System.Windows.Forms.Padding(0)
        Me.duzelt.Name = "duzelt"
        Me.duzelt.Size = New System.Drawing.Size(120, 90)
        Me.duzelt.TabIndex = 6
        Me.duzelt.Text = "düzelt"
        Me.duzelt.UseVisualStyleBackColor = False
        '
        'yenihesaphareketi
        '
        Me.yenihesaphareketi.BackColor = System.Drawing.Color.DarkOrchid
        Me.yenihesaphareketi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yenihesaphareketi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yenihesaphareketi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yenihesaphareketi.ForeColor = System.Drawing.Color.White
        Me.yenihesaphareketi.Location = New System.Drawing.Point(0, 270)
        Me.yenihesaphareketi.Margin = New System.Windows.Forms.Padding(0)
        Me.yenihesaphareketi.Name = "yenihesaphareketi"
        Me.yenihesaphareketi.Size = New System.Drawing.Size(120, 90)
        Me.yenihesaphareketi.TabIndex = 4
        Me.yenihesaphareketi.Tag = ""
        Me.yenihesaphareketi.Text = "Hesap Hareketi"
        Me.yenihesaphareketi.UseVisualStyleBackColor = False
        '
        'yenifis
        '
        Me.yenifis.BackColor = System.Drawing.Color.DarkOrchid
        Me.yenifis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yenifis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yenifis.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.yenifis.ForeColor = System.Drawing.Color.White
        Me.yenifis.Location = New System.Drawing.Point(0, 360)
        Me.yenifis.Margin = New System.Windows.Forms.Padding(0)
        Me.yenifis.Name = "yenifis"
        Me.yenifis.Size = New System.Drawing.Size(120, 90)
        Me.yenifis.TabIndex = 7
        Me.yenifis.Text = "yenifis"
        Me.yenifis.UseVisualStyleBackColor = False
        '
        'listePanel
        '
        Me.listePanel.ColumnCount = 1
        Me.listePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.listePanel.Controls.Add(Me.grd, 0, 2)
        Me.listePanel.Controls.Add(Me.detay_grd, 0, 3)
        Me.listePanel.Controls.Add(Me.fis_detay, 0, 4)
        Me.listePanel.Controls.Add(Me.ara, 0, 0)
        Me.listePanel.Controls.Add(Me.harfler, 0, 1)
        Me.listePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listePanel.Location = New System.Drawing.Point(120, 40)
        Me.listePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.listePanel.Name = "listePanel"
        Me.listePanel.RowCount = 5
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.listePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.listePanel.Size = New System.Drawing.Size(1129, 632)
        Me.listePanel.TabIndex = 1
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 72)
        Me.grd.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.grd.Name = "grd"
        Me.grd.ReadOnly = True
        Me.grd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.grd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(1129, 223)
        Me.grd.TabIndex = 0
        '
        'detay_grd
        '
        Me.detay_grd.AllowUserToAddRows = False
        Me.detay_grd.AllowUserToDeleteRows = False
        Me.detay_grd.BackgroundColor = System.Drawing.Color.White
        Me.detay_grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.detay_grd.ColumnHeadersHeight = 40
        Me.detay_grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.detay_grd.GridColor = System.Drawing.Color.White
        Me.detay_grd.Location = New System.Drawing.Point(0, 296)
        Me.detay_grd.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.detay_grd.Name = "detay_grd"
        Me.detay_grd.ReadOnly = True
        Me.detay_grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.detay_grd.Size = New System.Drawing.Size(1129, 195)
        Me.detay_grd.TabIndex = 1
        '
        'fis_detay
        '
        Me.fis_detay.AllowUserToAddRows = False
        Me.fis_detay.AllowUserToDeleteRows = False
        Me.fis_detay.BackgroundColor = System.Drawing.Color.White
        Me.fis_detay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.fis_detay.ColumnHeadersHeight = 40
        Me.fis_detay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fis_detay.GridColor = System.Drawing.Color.White
        Me.fis_detay.Location = New System.Drawing.Point(0, 492)
        Me.fis_detay.Margin = New System.Windows.Forms.Padding(0)
        Me.fis_detay.Name = "fis_detay"
        Me.fis_detay.ReadOnly = True
        Me.fis_detay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.fis_detay.Size = New System.Drawing.Size(1129, 140)
        Me.fis_detay.TabIndex = 2
        '
        'ara
        '
        Me.ara.BackColor = System.Drawing.Color.White
        Me.ara.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ara.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ara.Location = New System.Drawing.Point(0, 0)
        Me.ara.Margin = New System.Windows.Forms.Padding(0)
        Me.ara.Name = "ara"
        Me.ara.Size = New System.Drawing.Size(1129, 35)
        Me.ara.TabIndex = 10
        '
        'harfler
        '
        Me.harfler.ColumnCount = 1
        Me.harfler.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.harfler.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.harfler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.harfler.Location = New System.Drawing.Point(0, 36)
        Me.harfler.Margin = New System.Windows.Forms.Padding(0)
        Me.harfler.Name = "harfler"
        Me.harfler.RowCount = 1
        Me.harfler.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.harfler.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.harfler.Size = New System.Drawing.Size(1129, 36)
        Me.harfler.TabIndex = 11
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.anapanel.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kartlar, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1249, 40)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(1049, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 0
        Me.kapat.Text = "Label1"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kartlar
        '
        Me.kartlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kartlar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kartlar.Image = CType(resources.GetObject("kartlar.Image"), System.Drawing.Image)
        Me.kartlar.Location = New System.Drawing.Point(0, 0)
        Me.kartlar.Margin = New System.Windows.Forms.Padding(0)
        Me.kartlar.Name = "kartlar"
        Me.kartlar.Size = New System.Drawing.Size(1049, 40)
        Me.kartlar.TabIndex = 1
        Me.kartlar.Text = "Label2"
        Me.kartlar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kartListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1249, 672)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "kartListe"
        Me.Tag = "carilistesi"
        Me.Text = "cariListe"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anapanel.ResumeLayout(False)
        Me.sagpanel.ResumeLayout(False)
        Me.listePanel.ResumeLayout(False)
        Me.listePanel.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.detay_grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fis_detay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sagpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents secilikartiDuzelt As System.Windows.Forms.Button
    Friend WithEvents yenikart As System.Windows.Forms.Button
    Friend WithEvents yenihesaphareketi As System.Windows.Forms.Button
    Friend WithEvents Sil As System.Windows.Forms.Button
    Friend WithEvents listePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents detay_grd As System.Windows.Forms.DataGridView
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents fis_detay As System.Windows.Forms.DataGridView
    Friend WithEvents duzelt As System.Windows.Forms.Button
    Friend WithEvents yenifis As System.Windows.Forms.Button
    Friend WithEvents ara As System.Windows.Forms.TextBox
    Friend WithEvents extre As System.Windows.Forms.Button
    Friend WithEvents harfler As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents kartlar As System.Windows.Forms.Label

End Class
