<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class teraziDosyasi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(teraziDosyasi))
        Me.teraziadilbl = New System.Windows.Forms.Label()
        Me.teraziadi = New System.Windows.Forms.ComboBox()
        Me.dosyayolu = New System.Windows.Forms.Label()
        Me.yol = New System.Windows.Forms.TextBox()
        Me.olustur = New System.Windows.Forms.Button()
        Me.terazidosya = New System.Windows.Forms.Label()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.panelust = New System.Windows.Forms.TableLayoutPanel()
        Me.kapat = New System.Windows.Forms.Label()
        Me.butonPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.listeyaz = New System.Windows.Forms.Button()
        Me.anapanel.SuspendLayout()
        Me.panelust.SuspendLayout()
        Me.butonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'teraziadilbl
        '
        Me.teraziadilbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.teraziadilbl.Image = CType(resources.GetObject("teraziadilbl.Image"), System.Drawing.Image)
        Me.teraziadilbl.Location = New System.Drawing.Point(0, 40)
        Me.teraziadilbl.Margin = New System.Windows.Forms.Padding(0)
        Me.teraziadilbl.Name = "teraziadilbl"
        Me.teraziadilbl.Size = New System.Drawing.Size(200, 40)
        Me.teraziadilbl.TabIndex = 0
        Me.teraziadilbl.Text = "Trazi Adi"
        Me.teraziadilbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'teraziadi
        '
        Me.teraziadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teraziadi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.teraziadi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.teraziadi.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.teraziadi.FormattingEnabled = True
        Me.teraziadi.Items.AddRange(New Object() {"Dibal", "Cas LPI"})
        Me.teraziadi.Location = New System.Drawing.Point(203, 44)
        Me.teraziadi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.teraziadi.Name = "teraziadi"
        Me.teraziadi.Size = New System.Drawing.Size(455, 35)
        Me.teraziadi.TabIndex = 1
        '
        'dosyayolu
        '
        Me.dosyayolu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.dosyayolu.Image = CType(resources.GetObject("dosyayolu.Image"), System.Drawing.Image)
        Me.dosyayolu.Location = New System.Drawing.Point(0, 80)
        Me.dosyayolu.Margin = New System.Windows.Forms.Padding(0)
        Me.dosyayolu.Name = "dosyayolu"
        Me.dosyayolu.Size = New System.Drawing.Size(200, 40)
        Me.dosyayolu.TabIndex = 2
        Me.dosyayolu.Text = "Dosya Yolu"
        Me.dosyayolu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'yol
        '
        Me.yol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yol.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yol.Location = New System.Drawing.Point(203, 84)
        Me.yol.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.yol.Name = "yol"
        Me.yol.Size = New System.Drawing.Size(455, 35)
        Me.yol.TabIndex = 3
        Me.yol.Text = "C:\Aktar\terazi.txt"
        '
        'olustur
        '
        Me.olustur.Dock = System.Windows.Forms.DockStyle.Fill
        Me.olustur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.olustur.Location = New System.Drawing.Point(227, 0)
        Me.olustur.Margin = New System.Windows.Forms.Padding(0)
        Me.olustur.Name = "olustur"
        Me.olustur.Size = New System.Drawing.Size(228, 43)
        Me.olustur.TabIndex = 4
        Me.olustur.Text = "olustur"
        Me.olustur.UseVisualStyleBackColor = True
        '
        'terazidosya
        '
        Me.panelust.SetColumnSpan(Me.terazidosya, 2)
        Me.terazidosya.Dock = System.Windows.Forms.DockStyle.Fill
        Me.terazidosya.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.terazidosya.Image = CType(resources.GetObject("terazidosya.Image"), System.Drawing.Image)
        Me.terazidosya.Location = New System.Drawing.Point(0, 0)
        Me.terazidosya.Margin = New System.Windows.Forms.Padding(0)
        Me.terazidosya.Name = "terazidosya"
        Me.terazidosya.Size = New System.Drawing.Size(454, 32)
        Me.terazidosya.TabIndex = 1
        Me.terazidosya.Text = "terazi dosyasi hazirla"
        Me.terazidosya.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 2
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.teraziadi, 1, 1)
        Me.anapanel.Controls.Add(Me.dosyayolu, 0, 2)
        Me.anapanel.Controls.Add(Me.yol, 1, 2)
        Me.anapanel.Controls.Add(Me.teraziadilbl, 0, 1)
        Me.anapanel.Controls.Add(Me.panelust, 0, 0)
        Me.anapanel.Controls.Add(Me.butonPanel, 1, 3)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 4
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.Size = New System.Drawing.Size(661, 169)
        Me.anapanel.TabIndex = 6
        '
        'panelust
        '
        Me.panelust.ColumnCount = 3
        Me.anapanel.SetColumnSpan(Me.panelust, 2)
        Me.panelust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.panelust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.panelust.Controls.Add(Me.terazidosya, 0, 0)
        Me.panelust.Controls.Add(Me.kapat, 2, 0)
        Me.panelust.Location = New System.Drawing.Point(3, 3)
        Me.panelust.Name = "panelust"
        Me.panelust.RowCount = 1
        Me.panelust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelust.Size = New System.Drawing.Size(655, 32)
        Me.panelust.TabIndex = 6
        '
        'kapat
        '
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(454, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(201, 32)
        Me.kapat.TabIndex = 2
        Me.kapat.Text = "kapan"
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butonPanel
        '
        Me.butonPanel.ColumnCount = 2
        Me.butonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonPanel.Controls.Add(Me.listeyaz, 0, 0)
        Me.butonPanel.Controls.Add(Me.olustur, 1, 0)
        Me.butonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butonPanel.Location = New System.Drawing.Point(203, 123)
        Me.butonPanel.Name = "butonPanel"
        Me.butonPanel.RowCount = 1
        Me.butonPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonPanel.Size = New System.Drawing.Size(455, 43)
        Me.butonPanel.TabIndex = 7
        '
        'listeyaz
        '
        Me.listeyaz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listeyaz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.listeyaz.Location = New System.Drawing.Point(0, 0)
        Me.listeyaz.Margin = New System.Windows.Forms.Padding(0)
        Me.listeyaz.Name = "listeyaz"
        Me.listeyaz.Size = New System.Drawing.Size(227, 43)
        Me.listeyaz.TabIndex = 5
        Me.listeyaz.Text = "listeyaz"
        Me.listeyaz.UseVisualStyleBackColor = True
        '
        'teraziDosyasi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(661, 169)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "teraziDosyasi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        Me.anapanel.PerformLayout()
        Me.panelust.ResumeLayout(False)
        Me.butonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents teraziadilbl As System.Windows.Forms.Label
    Friend WithEvents teraziadi As System.Windows.Forms.ComboBox
    Friend WithEvents dosyayolu As System.Windows.Forms.Label
    Friend WithEvents yol As System.Windows.Forms.TextBox
    Friend WithEvents olustur As System.Windows.Forms.Button
    Friend WithEvents terazidosya As System.Windows.Forms.Label
    Friend WithEvents panelust As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kapat As System.Windows.Forms.Label
    Friend WithEvents butonPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents listeyaz As System.Windows.Forms.Button
End Class
