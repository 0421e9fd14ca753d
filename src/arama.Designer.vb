<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arama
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(arama))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.telefon = New System.Windows.Forms.Label()
        Me.ad = New System.Windows.Forms.Label()
        Me.adres = New System.Windows.Forms.Label()
        Me.ililce = New System.Windows.Forms.Label()
        Me.mesaj = New System.Windows.Forms.Label()
        Me.butonpanel = New System.Windows.Forms.TableLayoutPanel()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.paketaktar = New System.Windows.Forms.Button()
        Me.paketno = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        Me.butonpanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Controls.Add(Me.telefon, 0, 0)
        Me.anapanel.Controls.Add(Me.ad, 0, 1)
        Me.anapanel.Controls.Add(Me.adres, 0, 2)
        Me.anapanel.Controls.Add(Me.ililce, 0, 3)
        Me.anapanel.Controls.Add(Me.mesaj, 0, 4)
        Me.anapanel.Controls.Add(Me.butonpanel, 0, 6)
        Me.anapanel.Controls.Add(Me.paketno, 0, 5)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 7
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.Size = New System.Drawing.Size(569, 320)
        Me.anapanel.TabIndex = 0
        '
        'telefon
        '
        Me.telefon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.telefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.telefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.telefon.Image = CType(resources.GetObject("telefon.Image"), System.Drawing.Image)
        Me.telefon.Location = New System.Drawing.Point(0, 0)
        Me.telefon.Margin = New System.Windows.Forms.Padding(0)
        Me.telefon.Name = "telefon"
        Me.telefon.Size = New System.Drawing.Size(569, 40)
        Me.telefon.TabIndex = 0
        Me.telefon.Text = "telefon"
        Me.telefon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ad
        '
        Me.ad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ad.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ad.Image = CType(resources.GetObject("ad.Image"), System.Drawing.Image)
        Me.ad.Location = New System.Drawing.Point(0, 40)
        Me.ad.Margin = New System.Windows.Forms.Padding(0)
        Me.ad.Name = "ad"
        Me.ad.Size = New System.Drawing.Size(569, 40)
        Me.ad.TabIndex = 1
        Me.ad.Text = "ad"
        Me.ad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'adres
        '
        Me.adres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adres.Image = CType(resources.GetObject("adres.Image"), System.Drawing.Image)
        Me.adres.Location = New System.Drawing.Point(3, 80)
        Me.adres.Name = "adres"
        Me.adres.Size = New System.Drawing.Size(563, 40)
        Me.adres.TabIndex = 2
        Me.adres.Text = "adres"
        Me.adres.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ililce
        '
        Me.ililce.AutoSize = True
        Me.ililce.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ililce.Image = CType(resources.GetObject("ililce.Image"), System.Drawing.Image)
        Me.ililce.Location = New System.Drawing.Point(3, 120)
        Me.ililce.Name = "ililce"
        Me.ililce.Size = New System.Drawing.Size(563, 40)
        Me.ililce.TabIndex = 3
        Me.ililce.Text = "ililce"
        Me.ililce.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mesaj
        '
        Me.mesaj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mesaj.Image = CType(resources.GetObject("mesaj.Image"), System.Drawing.Image)
        Me.mesaj.Location = New System.Drawing.Point(3, 160)
        Me.mesaj.Name = "mesaj"
        Me.mesaj.Size = New System.Drawing.Size(563, 40)
        Me.mesaj.TabIndex = 4
        Me.mesaj.Text = "mesaj"
        Me.mesaj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butonpanel
        '
        Me.butonpanel.ColumnCount = 2
        Me.butonpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.Controls.Add(Me.vazgec, 0, 0)
        Me.butonpanel.Controls.Add(Me.paketaktar, 1, 0)
        Me.butonpanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butonpanel.Location = New System.Drawing.Point(0, 240)
        Me.butonpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.butonpanel.Name = "butonpanel"
        Me.butonpanel.RowCount = 1
        Me.butonpanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.butonpanel.Size = New System.Drawing.Size(569, 80)
        Me.butonpanel.TabIndex = 5
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Red
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(0, 0)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(284, 80)
        Me.vazgec.TabIndex = 0
        Me.vazgec.Text = "vazgec"
        Me.vazgec.UseVisualStyleBackColor = False
        '
        'paketaktar
        '
        Me.paketaktar.BackColor = System.Drawing.Color.Red
        Me.paketaktar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paketaktar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.paketaktar.ForeColor = System.Drawing.Color.White
        Me.paketaktar.Location = New System.Drawing.Point(284, 0)
        Me.paketaktar.Margin = New System.Windows.Forms.Padding(0)
        Me.paketaktar.Name = "paketaktar"
        Me.paketaktar.Size = New System.Drawing.Size(285, 80)
        Me.paketaktar.TabIndex = 1
        Me.paketaktar.Text = "paketeaktar"
        Me.paketaktar.UseVisualStyleBackColor = False
        '
        'paketno
        '
        Me.paketno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paketno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.paketno.Image = CType(resources.GetObject("paketno.Image"), System.Drawing.Image)
        Me.paketno.Location = New System.Drawing.Point(3, 200)
        Me.paketno.Name = "paketno"
        Me.paketno.Size = New System.Drawing.Size(563, 40)
        Me.paketno.TabIndex = 6
        Me.paketno.Text = "paketno"
        Me.paketno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'arama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(569, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "arama"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        Me.anapanel.PerformLayout()
        Me.butonpanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents telefon As System.Windows.Forms.Label
    Friend WithEvents ad As System.Windows.Forms.Label
    Friend WithEvents adres As System.Windows.Forms.Label
    Friend WithEvents ililce As System.Windows.Forms.Label
    Friend WithEvents mesaj As System.Windows.Forms.Label
    Friend WithEvents butonpanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents paketaktar As System.Windows.Forms.Button
    Friend WithEvents paketno As System.Windows.Forms.Label
End Class
