<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ililce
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ililce))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gurup = New System.Windows.Forms.TextBox()
        Me.adi = New System.Windows.Forms.Label()
        Me.ili = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.Label()
        Me.ustid = New System.Windows.Forms.Label()
        Me.tw = New System.Windows.Forms.TreeView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.yeni = New System.Windows.Forms.Button()
        Me.sil = New System.Windows.Forms.Button()
        Me.guncelle = New System.Windows.Forms.Button()
        Me.ekle = New System.Windows.Forms.Button()
        Me.pnl2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gurup)
        Me.GroupBox1.Controls.Add(Me.adi)
        Me.GroupBox1.Controls.Add(Me.ili)
        Me.GroupBox1.Location = New System.Drawing.Point(253, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(561, 94)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'gurup
        '
        Me.gurup.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.gurup.Location = New System.Drawing.Point(4, 52)
        Me.gurup.MaxLength = 50
        Me.gurup.Name = "gurup"
        Me.gurup.Size = New System.Drawing.Size(554, 35)
        Me.gurup.TabIndex = 24
        '
        'adi
        '
        Me.adi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adi.Image = CType(resources.GetObject("adi.Image"), System.Drawing.Image)
        Me.adi.Location = New System.Drawing.Point(4, 9)
        Me.adi.Name = "adi"
        Me.adi.Size = New System.Drawing.Size(200, 40)
        Me.adi.TabIndex = 19
        Me.adi.Text = "Label1"
        Me.adi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ili
        '
        Me.ili.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ili.Image = CType(resources.GetObject("ili.Image"), System.Drawing.Image)
        Me.ili.Location = New System.Drawing.Point(206, 13)
        Me.ili.Name = "ili"
        Me.ili.Size = New System.Drawing.Size(351, 34)
        Me.ili.TabIndex = 18
        Me.ili.Text = "ANA GRUP"
        Me.ili.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'id
        '
        Me.id.AutoSize = True
        Me.id.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.id.Location = New System.Drawing.Point(62, 22)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(35, 16)
        Me.id.TabIndex = 26
        Me.id.Text = "Label1"
        Me.id.Visible = False
        '
        'ustid
        '
        Me.ustid.AutoSize = True
        Me.ustid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ustid.Location = New System.Drawing.Point(10, 17)
        Me.ustid.Name = "ustid"
        Me.ustid.Size = New System.Drawing.Size(21, 15)
        Me.ustid.TabIndex = 27
        Me.ustid.Text = "00"
        Me.ustid.Visible = False
        '
        'tw
        '
        Me.tw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tw.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tw.Location = New System.Drawing.Point(3, 17)
        Me.tw.Name = "tw"
        Me.tw.Size = New System.Drawing.Size(244, 442)
        Me.tw.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.yeni)
        Me.GroupBox2.Controls.Add(Me.id)
        Me.GroupBox2.Controls.Add(Me.ustid)
        Me.GroupBox2.Controls.Add(Me.sil)
        Me.GroupBox2.Controls.Add(Me.guncelle)
        Me.GroupBox2.Controls.Add(Me.ekle)
        Me.GroupBox2.Location = New System.Drawing.Point(253, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(561, 51)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'yeni
        '
        Me.yeni.BackColor = System.Drawing.Color.Indigo
        Me.yeni.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.yeni.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yeni.ForeColor = System.Drawing.Color.White
        Me.yeni.Location = New System.Drawing.Point(3, 9)
        Me.yeni.Name = "yeni"
        Me.yeni.Size = New System.Drawing.Size(140, 40)
        Me.yeni.TabIndex = 28
        Me.yeni.Text = "yeni"
        Me.yeni.UseVisualStyleBackColor = False
        '
        'sil
        '
        Me.sil.BackColor = System.Drawing.Color.Indigo
        Me.sil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sil.ForeColor = System.Drawing.Color.White
        Me.sil.Location = New System.Drawing.Point(143, 9)
        Me.sil.Name = "sil"
        Me.sil.Size = New System.Drawing.Size(140, 40)
        Me.sil.TabIndex = 26
        Me.sil.Text = "Sil"
        Me.sil.UseVisualStyleBackColor = False
        '
        'guncelle
        '
        Me.guncelle.BackColor = System.Drawing.Color.Indigo
        Me.guncelle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.guncelle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.guncelle.ForeColor = System.Drawing.Color.White
        Me.guncelle.Location = New System.Drawing.Point(282, 9)
        Me.guncelle.Name = "guncelle"
        Me.guncelle.Size = New System.Drawing.Size(140, 40)
        Me.guncelle.TabIndex = 25
        Me.guncelle.Text = "Düzelt"
        Me.guncelle.UseVisualStyleBackColor = False
        '
        'ekle
        '
        Me.ekle.BackColor = System.Drawing.Color.Indigo
        Me.ekle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ekle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ekle.ForeColor = System.Drawing.Color.White
        Me.ekle.Location = New System.Drawing.Point(421, 9)
        Me.ekle.Name = "ekle"
        Me.ekle.Size = New System.Drawing.Size(138, 40)
        Me.ekle.TabIndex = 23
        Me.ekle.Text = "Ekle"
        Me.ekle.UseVisualStyleBackColor = False
        '
        'pnl2
        '
        Me.pnl2.Controls.Add(Me.tw)
        Me.pnl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnl2.Location = New System.Drawing.Point(0, 0)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(250, 462)
        Me.pnl2.TabIndex = 17
        Me.pnl2.TabStop = False
        '
        'ililce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(818, 462)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "ililce"
        Me.Text = "İl ilçe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ustid As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.Label
    Friend WithEvents gurup As System.Windows.Forms.TextBox
    Friend WithEvents adi As System.Windows.Forms.Label
    Friend WithEvents ili As System.Windows.Forms.Label
    Friend WithEvents tw As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents sil As System.Windows.Forms.Button
    Friend WithEvents guncelle As System.Windows.Forms.Button
    Friend WithEvents ekle As System.Windows.Forms.Button
    Friend WithEvents pnl2 As System.Windows.Forms.GroupBox
    Friend WithEvents yeni As System.Windows.Forms.Button
End Class
