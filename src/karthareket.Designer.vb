<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class karthareket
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(karthareket))
        Me.kayit = New System.Windows.Forms.Button()
        Me.yeni = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.tarih = New System.Windows.Forms.DateTimePicker()
        Me.kur = New System.Windows.Forms.Label()
        Me.parabirimiL = New System.Windows.Forms.Label()
        Me.islemTuruL = New System.Windows.Forms.Label()
        Me.islemTuru = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.parabirimi = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.alinan = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cariadi = New System.Windows.Forms.TextBox()
        Me.altpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.kartadi = New System.Windows.Forms.Label()
        Me.verilen = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.aciklama = New System.Windows.Forms.Label()
        Me.notu = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.kartodeme = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        Me.altpanel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'kayit
        '
        Me.kayit.BackColor = System.Drawing.Color.White
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kayit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.ForeColor = System.Drawing.Color.Black
        Me.kayit.Location = New System.Drawing.Point(456, 0)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(230, 43)
        Me.kayit.TabIndex = 10
        Me.kayit.Text = "kaydet"
        Me.kayit.UseVisualStyleBackColor = False
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.White
        Me.yeni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.Black
        Me.yeni.Location = New System.Drawing.Point(0, 0)
        Me.yeni.Margin = New System.Windows.Forms.Padding(0)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(228, 43)
        Me.yeni.TabIndex = 8
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'sil
        '
        Me.sil.BackColor = System.Drawing.Color.White
        Me.sil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ForeColor = System.Drawing.Color.Black
        Me.sil.Location = New System.Drawing.Point(228, 0)
        Me.sil.Margin = New System.Windows.Forms.Padding(0)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(228, 43)
        Me.sil.TabIndex = 9
        Me.sil.Text = "sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 2
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 203.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.tarih, 1, 5)
        Me.anapanel.Controls.Add(Me.kur, 0, 4)
        Me.anapanel.Controls.Add(Me.parabirimiL, 0, 3)
        Me.anapanel.Controls.Add(Me.islemTuruL, 0, 2)
        Me.anapanel.Controls.Add(Me.islemTuru, 1, 2)
        Me.anapanel.Controls.Add(Me.TextBox1, 1, 4)
        Me.anapanel.Controls.Add(Me.parabirimi, 1, 3)
        Me.anapanel.Controls.Add(Me.TextBox2, 1, 6)
        Me.anapanel.Controls.Add(Me.alinan, 0, 6)
        Me.anapanel.Controls.Add(Me.Label1, 0, 5)
        Me.anapanel.Controls.Add(Me.cariadi, 1, 1)
        Me.anapanel.Controls.Add(Me.altpanel, 0, 9)
        Me.anapanel.Controls.Add(Me.kartadi, 0, 1)
        Me.anapanel.Controls.Add(Me.verilen, 0, 7)
        Me.anapanel.Controls.Add(Me.TextBox3, 1, 7)
        Me.anapanel.Controls.Add(Me.aciklama, 0, 8)
        Me.anapanel.Controls.Add(Me.notu, 1, 8)
        Me.anapanel.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 10
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.Size = New System.Drawing.Size(688, 319)
        Me.anapanel.TabIndex = 0
        '
        'tarih
        '
        Me.tarih.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tarih.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tarih.Location = New System.Drawing.Point(206, 119)
        Me.tarih.Name = "tarih"
        Me.tarih.Size = New System.Drawing.Size(148, 35)
        Me.tarih.TabIndex = 5
        Me.tarih.Tag = "TARIH"
        '
        'kur
        '
        Me.kur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kur.Image = CType(resources.GetObject("kur.Image"), System.Drawing.Image)
        Me.kur.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kur.Location = New System.Drawing.Point(0, 118)
        Me.kur.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.kur.Name = "kur"
        Me.kur.Size = New System.Drawing.Size(203, 1)
        Me.kur.TabIndex = 2
        Me.kur.Text = "Kur"
        Me.kur.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'parabirimiL
        '
        Me.parabirimiL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.parabirimiL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.parabirimiL.Image = CType(resources.GetObject("parabirimiL.Image"), System.Drawing.Image)
        Me.parabirimiL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.parabirimiL.Location = New System.Drawing.Point(0, 117)
        Me.parabirimiL.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.parabirimiL.Name = "parabirimiL"
        Me.parabirimiL.Size = New System.Drawing.Size(203, 1)
        Me.parabirimiL.TabIndex = 3
        Me.parabirimiL.Text = "Para Birimi"
        Me.parabirimiL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'islemTuruL
        '
        Me.islemTuruL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.islemTuruL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.islemTuruL.Image = CType(resources.GetObject("islemTuruL.Image"), System.Drawing.Image)
        Me.islemTuruL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.islemTuruL.Location = New System.Drawing.Point(0, 78)
        Me.islemTuruL.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.islemTuruL.Name = "islemTuruL"
        Me.islemTuruL.Size = New System.Drawing.Size(203, 38)
        Me.islemTuruL.TabIndex = 4
        Me.islemTuruL.Text = "İşlem Türü"
        Me.islemTuruL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'islemTuru
        '
        Me.islemTuru.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.islemTuru.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.islemTuru.FormattingEnabled = True
        Me.islemTuru.Location = New System.Drawing.Point(206, 80)
        Me.islemTuru.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.islemTuru.Name = "islemTuru"
        Me.islemTuru.Size = New System.Drawing.Size(258, 35)
        Me.islemTuru.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(206, 120)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(122, 35)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "1"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'parabirimi
        '
        Me.parabirimi.Enabled = False
        Me.parabirimi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.parabirimi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.parabirimi.FormattingEnabled = True
        Me.parabirimi.Location = New System.Drawing.Point(206, 120)
        Me.parabirimi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.parabirimi.Name = "parabirimi"
        Me.parabirimi.Size = New System.Drawing.Size(122, 35)
        Me.parabirimi.TabIndex = 2
        Me.parabirimi.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(206, 160)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(249, 35)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'alinan
        '
        Me.alinan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.alinan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.alinan.Image = CType(resources.GetObject("alinan.Image"), System.Drawing.Image)
        Me.alinan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.alinan.Location = New System.Drawing.Point(0, 158)
        Me.alinan.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.alinan.Name = "alinan"
        Me.alinan.Size = New System.Drawing.Size(203, 38)
        Me.alinan.TabIndex = 8
        Me.alinan.Text = "Alınan"
        Me.alinan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 118)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 38)
        Me.Label1.TabIndex = 9
        Me.Label1.Tag = ""
        Me.Label1.Text = "Tarih"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cariadi
        '
        Me.cariadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cariadi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cariadi.Location = New System.Drawing.Point(206, 39)
        Me.cariadi.Name = "cariadi"
        Me.cariadi.Size = New System.Drawing.Size(479, 35)
        Me.cariadi.TabIndex = 0
        '
        'altpanel
        '
        Me.altpanel.ColumnCount = 3
        Me.anapanel.SetColumnSpan(Me.altpanel, 2)
        Me.altpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.altpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.altpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00062!))
        Me.altpanel.Controls.Add(Me.kayit, 2, 0)
        Me.altpanel.Controls.Add(Me.yeni, 0, 0)
        Me.altpanel.Controls.Add(Me.sil, 1, 0)
        Me.altpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.altpanel.Location = New System.Drawing.Point(1, 276)
        Me.altpanel.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.altpanel.Name = "altpanel"
        Me.altpanel.RowCount = 1
        Me.altpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.altpanel.Size = New System.Drawing.Size(686, 43)
        Me.altpanel.TabIndex = 12
        '
        'kartadi
        '
        Me.kartadi.AutoSize = True
        Me.kartadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kartadi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kartadi.Image = CType(resources.GetObject("kartadi.Image"), System.Drawing.Image)
        Me.kartadi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.kartadi.Location = New System.Drawing.Point(0, 38)
        Me.kartadi.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.kartadi.Name = "kartadi"
        Me.kartadi.Size = New System.Drawing.Size(203, 38)
        Me.kartadi.TabIndex = 13
        Me.kartadi.Text = "kartadi"
        Me.kartadi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'verilen
        '
        Me.verilen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.verilen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.verilen.Image = CType(resources.GetObject("verilen.Image"), System.Drawing.Image)
        Me.verilen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.verilen.Location = New System.Drawing.Point(0, 198)
        Me.verilen.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.verilen.Name = "verilen"
        Me.verilen.Size = New System.Drawing.Size(203, 38)
        Me.verilen.TabIndex = 0
        Me.verilen.Text = "verilen"
        Me.verilen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(206, 200)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(249, 35)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'aciklama
        '
        Me.aciklama.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aciklama.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.aciklama.Image = CType(resources.GetObject("aciklama.Image"), System.Drawing.Image)
        Me.aciklama.Location = New System.Drawing.Point(0, 236)
        Me.aciklama.Margin = New System.Windows.Forms.Padding(0)
        Me.aciklama.Name = "aciklama"
        Me.aciklama.Size = New System.Drawing.Size(203, 40)
        Me.aciklama.TabIndex = 15
        Me.aciklama.Text = "aciklama"
        Me.aciklama.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'notu
        '
        Me.notu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.notu.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.notu.Location = New System.Drawing.Point(206, 239)
        Me.notu.MaxLength = 100
        Me.notu.Name = "notu"
        Me.notu.Size = New System.Drawing.Size(479, 35)
        Me.notu.TabIndex = 16
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.anapanel.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kapat, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kartodeme, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(688, 36)
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'kapat
        '
        Me.kapat.AutoSize = True
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.ForeColor = System.Drawing.Color.Black
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(488, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(200, 36)
        Me.kapat.TabIndex = 15
        Me.kapat.Text = "Label2"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'kartodeme
        '
        Me.kartodeme.AutoSize = True
        Me.kartodeme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.kartodeme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kartodeme.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kartodeme.ForeColor = System.Drawing.Color.Black
        Me.kartodeme.Image = CType(resources.GetObject("kartodeme.Image"), System.Drawing.Image)
        Me.kartodeme.Location = New System.Drawing.Point(0, 0)
        Me.kartodeme.Margin = New System.Windows.Forms.Padding(0)
        Me.kartodeme.Name = "kartodeme"
        Me.kartodeme.Size = New System.Drawing.Size(488, 36)
        Me.kartodeme.TabIndex = 14
        Me.kartodeme.Text = "Label2"
        Me.kartodeme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'karthareket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(688, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "karthareket"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        Me.anapanel.PerformLayout()
        Me.altpanel.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents yeni As System.Windows.Forms.Button
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents verilen As System.Windows.Forms.Label
    Friend WithEvents tarih As System.Windows.Forms.DateTimePicker
    Friend WithEvents kur As System.Windows.Forms.Label
    Friend WithEvents parabirimiL As System.Windows.Forms.Label
    Friend WithEvents islemTuruL As System.Windows.Forms.Label
    Friend WithEvents islemTuru As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents parabirimi As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents alinan As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents altpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cariadi As System.Windows.Forms.TextBox
    Friend WithEvents kartadi As System.Windows.Forms.Label
    Friend WithEvents kartodeme As System.Windows.Forms.Label
    Friend WithEvents aciklama As System.Windows.Forms.Label
    Friend WithEvents notu As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
End Class
