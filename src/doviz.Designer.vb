<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class doviz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(doviz))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.K1 = New System.Windows.Forms.Label()
        Me.K2 = New System.Windows.Forms.Label()
        Me.K3 = New System.Windows.Forms.Label()
        Me.K4 = New System.Windows.Forms.Label()
        Me.K5 = New System.Windows.Forms.Label()
        Me.A1 = New System.Windows.Forms.Label()
        Me.A2 = New System.Windows.Forms.Label()
        Me.A3 = New System.Windows.Forms.Label()
        Me.A4 = New System.Windows.Forms.Label()
        Me.A5 = New System.Windows.Forms.Label()
        Me.S1 = New System.Windows.Forms.Label()
        Me.S2 = New System.Windows.Forms.Label()
        Me.S3 = New System.Windows.Forms.Label()
        Me.S4 = New System.Windows.Forms.Label()
        Me.S5 = New System.Windows.Forms.Label()
        Me.kapat = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.BlueViolet
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.2985!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.85075!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 29.85075!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.K1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.K2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.K3, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.K4, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.K5, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.A1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.A2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.A3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.A4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.A5, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.S1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.S2, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.S3, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.S4, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.S5, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.kapat, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(648, 204)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Indigo
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Indigo
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(454, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Döviz / Altın"
        '
        'K1
        '
        Me.K1.AutoSize = True
        Me.K1.BackColor = System.Drawing.Color.Indigo
        Me.K1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.K1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K1.ForeColor = System.Drawing.Color.White
        Me.K1.Location = New System.Drawing.Point(1, 41)
        Me.K1.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.K1.Name = "K1"
        Me.K1.Size = New System.Drawing.Size(260, 44)
        Me.K1.TabIndex = 1
        Me.K1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K2
        '
        Me.K2.AutoSize = True
        Me.K2.BackColor = System.Drawing.Color.Indigo
        Me.K2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.K2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K2.ForeColor = System.Drawing.Color.White
        Me.K2.Location = New System.Drawing.Point(1, 86)
        Me.K2.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.K2.Name = "K2"
        Me.K2.Size = New System.Drawing.Size(260, 44)
        Me.K2.TabIndex = 2
        Me.K2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K3
        '
        Me.K3.AutoSize = True
        Me.K3.BackColor = System.Drawing.Color.Indigo
        Me.K3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.K3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K3.ForeColor = System.Drawing.Color.White
        Me.K3.Location = New System.Drawing.Point(1, 131)
        Me.K3.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.K3.Name = "K3"
        Me.K3.Size = New System.Drawing.Size(260, 23)
        Me.K3.TabIndex = 3
        Me.K3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K4
        '
        Me.K4.AutoSize = True
        Me.K4.BackColor = System.Drawing.Color.Indigo
        Me.K4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.K4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K4.ForeColor = System.Drawing.Color.White
        Me.K4.Location = New System.Drawing.Point(1, 155)
        Me.K4.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.K4.Name = "K4"
        Me.K4.Size = New System.Drawing.Size(260, 23)
        Me.K4.TabIndex = 4
        Me.K4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K5
        '
        Me.K5.AutoSize = True
        Me.K5.BackColor = System.Drawing.Color.Indigo
        Me.K5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.K5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K5.ForeColor = System.Drawing.Color.White
        Me.K5.Location = New System.Drawing.Point(1, 179)
        Me.K5.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.K5.Name = "K5"
        Me.K5.Size = New System.Drawing.Size(260, 25)
        Me.K5.TabIndex = 5
        Me.K5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'A1
        '
        Me.A1.BackColor = System.Drawing.Color.Indigo
        Me.A1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.A1.ForeColor = System.Drawing.Color.White
        Me.A1.Location = New System.Drawing.Point(261, 41)
        Me.A1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.A1.Name = "A1"
        Me.A1.Size = New System.Drawing.Size(193, 44)
        Me.A1.TabIndex = 6
        Me.A1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'A2
        '
        Me.A2.BackColor = System.Drawing.Color.Indigo
        Me.A2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.A2.ForeColor = System.Drawing.Color.White
        Me.A2.Location = New System.Drawing.Point(261, 86)
        Me.A2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.A2.Name = "A2"
        Me.A2.Size = New System.Drawing.Size(193, 44)
        Me.A2.TabIndex = 7
        Me.A2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'A3
        '
        Me.A3.BackColor = System.Drawing.Color.Indigo
        Me.A3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.A3.ForeColor = System.Drawing.Color.White
        Me.A3.Location = New System.Drawing.Point(261, 131)
        Me.A3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.A3.Name = "A3"
        Me.A3.Size = New System.Drawing.Size(193, 23)
        Me.A3.TabIndex = 8
        Me.A3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'A4
        '
        Me.A4.BackColor = System.Drawing.Color.Indigo
        Me.A4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.A4.ForeColor = System.Drawing.Color.White
        Me.A4.Location = New System.Drawing.Point(261, 155)
        Me.A4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.A4.Name = "A4"
        Me.A4.Size = New System.Drawing.Size(193, 23)
        Me.A4.TabIndex = 9
        Me.A4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'A5
        '
        Me.A5.BackColor = System.Drawing.Color.Indigo
        Me.A5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.A5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.A5.ForeColor = System.Drawing.Color.White
        Me.A5.Location = New System.Drawing.Point(261, 179)
        Me.A5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.A5.Name = "A5"
        Me.A5.Size = New System.Drawing.Size(193, 25)
        Me.A5.TabIndex = 10
        Me.A5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'S1
        '
        Me.S1.BackColor = System.Drawing.Color.Indigo
        Me.S1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.S1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S1.ForeColor = System.Drawing.Color.White
        Me.S1.Location = New System.Drawing.Point(454, 41)
        Me.S1.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.S1.Name = "S1"
        Me.S1.Size = New System.Drawing.Size(193, 44)
        Me.S1.TabIndex = 11
        Me.S1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'S2
        '
        Me.S2.BackColor = System.Drawing.Color.Indigo
        Me.S2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.S2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S2.ForeColor = System.Drawing.Color.White
        Me.S2.Location = New System.Drawing.Point(454, 86)
        Me.S2.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(193, 44)
        Me.S2.TabIndex = 12
        Me.S2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'S3
        '
        Me.S3.BackColor = System.Drawing.Color.Indigo
        Me.S3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.S3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S3.ForeColor = System.Drawing.Color.White
        Me.S3.Location = New System.Drawing.Point(454, 131)
        Me.S3.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.S3.Name = "S3"
        Me.S3.Size = New System.Drawing.Size(193, 23)
        Me.S3.TabIndex = 13
        Me.S3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'S4
        '
        Me.S4.BackColor = System.Drawing.Color.Indigo
        Me.S4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.S4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S4.ForeColor = System.Drawing.Color.White
        Me.S4.Location = New System.Drawing.Point(454, 155)
        Me.S4.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.S4.Name = "S4"
        Me.S4.Size = New System.Drawing.Size(193, 23)
        Me.S4.TabIndex = 14
        Me.S4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'S5
        '
        Me.S5.BackColor = System.Drawing.Color.Indigo
        Me.S5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.S5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S5.ForeColor = System.Drawing.Color.White
        Me.S5.Location = New System.Drawing.Point(454, 179)
        Me.S5.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.S5.Name = "S5"
        Me.S5.Size = New System.Drawing.Size(193, 25)
        Me.S5.TabIndex = 15
        Me.S5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'kapat
        '
        Me.kapat.AutoSize = True
        Me.kapat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kapat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kapat.ForeColor = System.Drawing.Color.Indigo
        Me.kapat.Image = CType(resources.GetObject("kapat.Image"), System.Drawing.Image)
        Me.kapat.Location = New System.Drawing.Point(454, 0)
        Me.kapat.Margin = New System.Windows.Forms.Padding(0)
        Me.kapat.Name = "kapat"
        Me.kapat.Size = New System.Drawing.Size(194, 40)
        Me.kapat.TabIndex = 16
        Me.kapat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'doviz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(648, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "doviz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents K1 As System.Windows.Forms.Label
    Friend WithEvents K2 As System.Windows.Forms.Label
    Friend WithEvents K3 As System.Windows.Forms.Label
    Friend WithEvents K4 As System.Windows.Forms.Label
    Friend WithEvents K5 As System.Windows.Forms.Label
    Friend WithEvents A1 As System.Windows.Forms.Label
    Friend WithEvents A2 As System.Windows.Forms.Label
    Friend WithEvents A3 As System.Windows.Forms.Label
    Friend WithEvents A4 As System.Windows.Forms.Label
    Friend WithEvents A5 As System.Windows.Forms.Label
    Friend WithEvents S1 As System.Windows.Forms.Label
    Friend WithEvents S2 As System.Windows.Forms.Label
    Friend WithEvents S3 As System.Windows.Forms.Label
    Friend WithEvents S4 As System.Windows.Forms.Label
    Friend WithEvents S5 As System.Windows.Forms.Label
    Friend WithEvents kapat As System.Windows.Forms.Label
End Class
