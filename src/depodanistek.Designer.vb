<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class depodanistek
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(depodanistek))
        Me.grd = New System.Windows.Forms.DataGridView
        Me.STOKID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BARKOD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ADI = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MIKTAR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alatpanel = New System.Windows.Forms.TableLayoutPanel
        Me.deposefklistekler = New System.Windows.Forms.Button
        Me.kayit = New System.Windows.Forms.Button
        Me.sil = New System.Windows.Forms.Button
        Me.yeni = New System.Windows.Forms.Button
        Me.depoistekfisi = New System.Windows.Forms.Label
        Me.kapat = New System.Windows.Forms.Label
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel
        Me.ustpanel = New System.Windows.Forms.TableLayoutPanel
        Me.tarih = New System.Windows.Forms.Label
        Me.kim = New System.Windows.Forms.ComboBox
        Me.kimnerdenlokasyon = New System.Windows.Forms.Label
        Me.tarihi = New System.Windows.Forms.DateTimePicker
        Me.nerden = New System.Windows.Forms.ComboBox
        Me.WF = New System.ComponentModel.BackgroundWorker
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.alatpanel.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.anapanel.SuspendLayout()
        Me.ustpanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowDrop = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 40
        Me.grd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STOKID, Me.BARKOD, Me.ADI, Me.MIKTAR})
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.White
        Me.grd.Location = New System.Drawing.Point(0, 118)
        Me.grd.Margin = New System.Windows.Forms.Padding(0)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grd.Size = New System.Drawing.Size(1108, 377)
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
        Me.ADI.MaxInputLength = 50
        Me.ADI.Name = "ADI"
        Me.ADI.Width = 300
        '
        'MIKTAR
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.MIKTAR.DefaultCellStyle = DataGridViewCellStyle3
        Me.MIKTAR.Frozen = True
        Me.MIKTAR.HeaderText = "miktar"
        Me.MIKTAR.MaxInputLength = 20
        Me.MIKTAR.Name = "MIKTAR"
        '
        'alatpanel
        '
        Me.alatpanel.ColumnCount = 4
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.alatpanel.Controls.Add(Me.deposefklistekler, 0, 0)
        Me.alatpanel.Controls.Add(Me.kayit, 3, 0)
        Me.alatpanel.Controls.Add(Me.sil, 2, 0)
        Me.alatpanel.Controls.Add(Me.yeni, 1, 0)
        Me.alatpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.alatpanel.Location = New System.Drawing.Point(0, 495)
        Me.alatpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.alatpanel.Name = "alatpanel"
        Me.alatpanel.RowCount = 1
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.alatpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.alatpanel.Size = New System.Drawing.Size(1108, 40)
        Me.alatpanel.TabIndex = 2
        '
        'deposefklistekler
        '
        Me.deposefklistekler.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.deposefklistekler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.deposefklistekler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.deposefklistekler.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.deposefklistekler.ForeColor = System.Drawing.Color.White
        Me.deposefklistekler.Location = New System.Drawing.Point(0, 0)
        Me.deposefklistekler.Margin = New System.Windows.Forms.Padding(0)
        Me.deposefklistekler.Name = "deposefklistekler"
        Me.deposefklistekler.Size = New System.Drawing.Size(277, 40)
        Me.deposefklistekler.TabIndex = 10
        Me.deposefklistekler.Text = "sayım listesi"
        Me.deposefklistekler.UseVisualStyleBackColor = False
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.White
        Me.kayit.Location = New System.Drawing.Point(831, 0)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(277, 40)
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
        Me.sil.Location = New System.Drawing.Point(554, 0)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(277, 40)
        Me.sil.TabIndex = 6
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.Location = New System.Drawing.Point(277, 0)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(277, 40)
        Me.yeni.TabIndex = 5
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'depoistekfisi
        '
        Me.depoistekfisi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.depoistekfisi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.depoistekfisi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.depoistekfisi.Image = CType(resources.GetObject("depoistekfisi.Image"), System.Drawing.Image)
        Me.depoistekfisi.Location = New System.Drawing.Point(0, 0)
        Me.depoistekfisi.Margin = New System.Windows.Forms.Padding(0)
        Me.depoistekfisi.Name = "depoistekfisi"
        Me.depoistekfisi.Size = New System.Drawing.Size(908, 40)
        Me.depoistekfisi.TabIndex = 7
        Me.depoistekfisi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(908, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 40)
        Me.kapat.TabIndex = 8
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.depoistekfisi, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1108, 40)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.ustpanel, 0, 1)
        Me.anapanel.Controls.Add(Me.grd, 0, 2)
        Me.anapanel.Controls.Add(Me.alatpanel, 0, 3)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.anapanel.Size = New System.Drawing.Size(1108, 535)
        Me.anapanel.TabIndex = 264
        '
        'ustpanel
        '
        Me.ustpanel.ColumnCount = 3
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 202.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.ustpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ustpanel.Controls.Add(Me.tarih, 0, 1)
        Me.ustpanel.Controls.Add(Me.kim, 1, 0)
        Me.ustpanel.Controls.Add(Me.kimnerdenlokasyon, 0, 0)
        Me.ustpanel.Controls.Add(Me.tarihi, 1, 1)
        Me.ustpanel.Controls.Add(Me.nerden, 2, 0)
        Me.ustpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ustpanel.Location = New System.Drawing.Point(0, 40)
        Me.ustpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ustpanel.Name = "ustpanel"
        Me.ustpanel.RowCount = 2
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ustpanel.Size = New System.Drawing.Size(1108, 78)
        Me.ustpanel.TabIndex = 1
        '
        'tarih
        '
        Me.tarih.AutoSize = True
        Me.tarih.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tarih.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarih.Image = CType(resources.GetObject("tarih.Image"), System.Drawing.Image)
        Me.tarih.Location = New System.Drawing.Point(0, 39)
        Me.tarih.Margin = New System.Windows.Forms.Padding(0)
        Me.tarih.Name = "tarih"
        Me.tarih.Size = New System.Drawing.Size(202, 39)
        Me.tarih.TabIndex = 261
        Me.tarih.Text = "Tarih/Belgeno"
        Me.tarih.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'kim
        '
        Me.kim.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.kim.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kim.FormattingEnabled = True
        Me.kim.Location = New System.Drawing.Point(203, 1)
        Me.kim.Margin = New System.Windows.Forms.Padding(1)
        Me.kim.Name = "kim"
        Me.kim.Size = New System.Drawing.Size(298, 35)
        Me.kim.TabIndex = 0
        '
        'kimnerdenlokasyon
        '
        Me.kimnerdenlokasyon.AutoSize = True
        Me.kimnerdenlokasyon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kimnerdenlokasyon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kimnerdenlokasyon.Image = CType(resources.GetObject("kimnerdenlokasyon.Image"), System.Drawing.Image)
        Me.kimnerdenlokasyon.Location = New System.Drawing.Point(0, 0)
        Me.kimnerdenlokasyon.Margin = New System.Windows.Forms.Padding(0)
        Me.kimnerdenlokasyon.Name = "kimnerdenlokasyon"
        Me.kimnerdenlokasyon.Size = New System.Drawing.Size(202, 39)
        Me.kimnerdenlokasyon.TabIndex = 261
        Me.kimnerdenlokasyon.Text = "cikisgirislokasyonları"
        Me.kimnerdenlokasyon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tarihi
        '
        Me.tarihi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarihi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tarihi.Location = New System.Drawing.Point(203, 40)
        Me.tarihi.Margin = New System.Windows.Forms.Padding(1)
        Me.tarihi.Name = "tarihi"
        Me.tarihi.Size = New System.Drawing.Size(190, 35)
        Me.tarihi.TabIndex = 262
        Me.tarihi.Tag = "DOGUMTARIHI"
        '
        'nerden
        '
        Me.nerden.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.nerden.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.nerden.FormattingEnabled = True
        Me.nerden.Location = New System.Drawing.Point(503, 1)
        Me.nerden.Margin = New System.Windows.Forms.Padding(1)
        Me.nerden.Name = "nerden"
        Me.nerden.Size = New System.Drawing.Size(298, 35)
        Me.nerden.TabIndex = 263
        '
        'WF
        '
        '
        'depodanistek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 535)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "depodanistek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.alatpanel.ResumeLayout(False)
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.anapanel.ResumeLayout(False)
        Me.ustpanel.ResumeLayout(False)
        Me.ustpanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grd As System.Windows.Forms.DataGridView
    Friend WithEvents STOKID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BARKOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MIKTAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alatpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents deposefklistekler As System.Windows.Forms.Button
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents depoistekfisi As System.Windows.Forms.Label
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ustpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tarih As System.Windows.Forms.Label
    Friend WithEvents kim As System.Windows.Forms.ComboBox
    Friend WithEvents kimnerdenlokasyon As System.Windows.Forms.Label
    Friend WithEvents tarihi As System.Windows.Forms.DateTimePicker
    Friend WithEvents nerden As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents WF As System.ComponentModel.BackgroundWorker
End Class
