<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class satir
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.cerceve = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.urunPanel = New System.Windows.Forms.Panel()
        Me.drm = New System.Windows.Forms.Label()
        Me.tutarTEXT = New System.Windows.Forms.Label()
        Me.adiTEXT = New System.Windows.Forms.Label()
        Me.adetTEXT = New System.Windows.Forms.Label()
        Me.ekpanel = New System.Windows.Forms.Panel()
        Me.urunPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.cerceve})
        Me.ShapeContainer1.Size = New System.Drawing.Size(380, 53)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'cerceve
        '
        Me.cerceve.BorderColor = System.Drawing.Color.Gainsboro
        Me.cerceve.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.cerceve.BorderWidth = 2
        Me.cerceve.FillGradientColor = System.Drawing.Color.Gainsboro
        Me.cerceve.Location = New System.Drawing.Point(0, 0)
        Me.cerceve.Name = "cerceve"
        Me.cerceve.Size = New System.Drawing.Size(380, 37)
        '
        'urunPanel
        '
        Me.urunPanel.BackColor = System.Drawing.Color.White
        Me.urunPanel.Controls.Add(Me.drm)
        Me.urunPanel.Controls.Add(Me.tutarTEXT)
        Me.urunPanel.Controls.Add(Me.adiTEXT)
        Me.urunPanel.Controls.Add(Me.adetTEXT)
        Me.urunPanel.Location = New System.Drawing.Point(1, 1)
        Me.urunPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.urunPanel.Name = "urunPanel"
        Me.urunPanel.Size = New System.Drawing.Size(377, 36)
        Me.urunPanel.TabIndex = 1
        '
        'drm
        '
        Me.drm.BackColor = System.Drawing.Color.White
        Me.drm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.drm.ForeColor = System.Drawing.Color.Green
        Me.drm.Location = New System.Drawing.Point(60, 18)
        Me.drm.Name = "drm"
        Me.drm.Size = New System.Drawing.Size(314, 18)
        Me.drm.TabIndex = 3
        '
        'tutarTEXT
        '
        Me.tutarTEXT.BackColor = System.Drawing.Color.White
        Me.tutarTEXT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.tutarTEXT.Location = New System.Drawing.Point(299, 0)
        Me.tutarTEXT.Margin = New System.Windows.Forms.Padding(0)
        Me.tutarTEXT.Name = "tutarTEXT"
        Me.tutarTEXT.Size = New System.Drawing.Size(76, 17)
        Me.tutarTEXT.TabIndex = 6
        Me.tutarTEXT.Text = " "
        Me.tutarTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'adiTEXT
        '
        Me.adiTEXT.BackColor = System.Drawing.Color.White
        Me.adiTEXT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adiTEXT.Location = New System.Drawing.Point(60, 0)
        Me.adiTEXT.Margin = New System.Windows.Forms.Padding(0)
        Me.adiTEXT.Name = "adiTEXT"
        Me.adiTEXT.Size = New System.Drawing.Size(237, 17)
        Me.adiTEXT.TabIndex = 5
        Me.adiTEXT.Text = "0"
        Me.adiTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'adetTEXT
        '
        Me.adetTEXT.BackColor = System.Drawing.Color.White
        Me.adetTEXT.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.adetTEXT.Location = New System.Drawing.Point(0, 0)
        Me.adetTEXT.Margin = New System.Windows.Forms.Padding(0)
        Me.adetTEXT.Name = "adetTEXT"
        Me.adetTEXT.Size = New System.Drawing.Size(59, 17)
        Me.adetTEXT.TabIndex = 4
        Me.adetTEXT.Text = "0"
        Me.adetTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ekpanel
        '
        Me.ekpanel.Location = New System.Drawing.Point(62, 40)
        Me.ekpanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ekpanel.Name = "ekpanel"
        Me.ekpanel.Size = New System.Drawing.Size(260, 0)
        Me.ekpanel.TabIndex = 2
        '
        'satir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.urunPanel)
        Me.Controls.Add(Me.ekpanel)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "satir"
        Me.Size = New System.Drawing.Size(380, 53)
        Me.urunPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents cerceve As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents urunPanel As System.Windows.Forms.Panel
    Friend WithEvents tutarTEXT As System.Windows.Forms.Label
    Friend WithEvents adiTEXT As System.Windows.Forms.Label
    Friend WithEvents adetTEXT As System.Windows.Forms.Label
    Friend WithEvents ekpanel As System.Windows.Forms.Panel
    Friend WithEvents drm As System.Windows.Forms.Label

End Class
