<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class urunNotuSec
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(urunNotuSec))
        Me.anaPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.notlar = New System.Windows.Forms.ListBox()
        Me.sec = New System.Windows.Forms.Button()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.urunnotsecimi = New System.Windows.Forms.Label()
        Me.eknot = New System.Windows.Forms.TextBox()
        Me.anaPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'anaPanel
        '
        Me.anaPanel.ColumnCount = 2
        Me.anaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anaPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anaPanel.Controls.Add(Me.notlar, 0, 1)
        Me.anaPanel.Controls.Add(Me.sec, 0, 3)
        Me.anaPanel.Controls.Add(Me.vazgec, 1, 3)
        Me.anaPanel.Controls.Add(Me.urunnotsecimi, 0, 0)
        Me.anaPanel.Controls.Add(Me.eknot, 0, 2)
        Me.anaPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaPanel.Location = New System.Drawing.Point(0, 0)
        Me.anaPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anaPanel.Name = "anaPanel"
        Me.anaPanel.RowCount = 4
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anaPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.anaPanel.Size = New System.Drawing.Size(400, 400)
        Me.anaPanel.TabIndex = 5
        Me.anaPanel.TabStop = True
        '
        'notlar
        '
        Me.notlar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.anaPanel.SetColumnSpan(Me.notlar, 2)
        Me.notlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.notlar.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.notlar.FormattingEnabled = True
        Me.notlar.ItemHeight = 33
        Me.notlar.Location = New System.Drawing.Point(1, 41)
        Me.notlar.Margin = New System.Windows.Forms.Padding(1)
        Me.notlar.Name = "notlar"
        Me.notlar.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.notlar.Size = New System.Drawing.Size(398, 243)
        Me.notlar.Sorted = True
        Me.notlar.TabIndex = 6
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(0, 325)
        Me.sec.Margin = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(199, 74)
        Me.sec.TabIndex = 2
        Me.sec.Text = "seç"
        Me.sec.UseVisualStyleBackColor = False
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Red
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(200, 325)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(199, 74)
        Me.vazgec.TabIndex = 1
        Me.vazgec.Text = "vazgeç"
        Me.vazgec.UseVisualStyleBackColor = False
        '
        'urunnotsecimi
        '
        Me.anaPanel.SetColumnSpan(Me.urunnotsecimi, 2)
        Me.urunnotsecimi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.urunnotsecimi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.urunnotsecimi.Image = CType(resources.GetObject("urunnotsecimi.Image"), System.Drawing.Image)
        Me.urunnotsecimi.Location = New System.Drawing.Point(0, 0)
        Me.urunnotsecimi.Margin = New System.Windows.Forms.Padding(0)
        Me.urunnotsecimi.Name = "urunnotsecimi"
        Me.urunnotsecimi.Size = New System.Drawing.Size(400, 40)
        Me.urunnotsecimi.TabIndex = 7
        Me.urunnotsecimi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'eknot
        '
        Me.anaPanel.SetColumnSpan(Me.eknot, 2)
        Me.eknot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.eknot.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.eknot.Location = New System.Drawing.Point(0, 285)
        Me.eknot.Margin = New System.Windows.Forms.Padding(0)
        Me.eknot.Multiline = True
        Me.eknot.Name = "eknot"
        Me.eknot.Size = New System.Drawing.Size(400, 40)
        Me.eknot.TabIndex = 8
        '
        'urunNotuSec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.anaPanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "urunNotuSec"
        Me.Opacity = 0.95R
        Me.Text = "Ürün Ek Seçimi"
        Me.anaPanel.ResumeLayout(False)
        Me.anaPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anaPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents notlar As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents urunnotsecimi As System.Windows.Forms.Label
    Friend WithEvents eknot As System.Windows.Forms.TextBox
End Class
