<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mesajBoxfrm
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
        Me.mesaj = New System.Windows.Forms.Label()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.cncbtn = New System.Windows.Forms.Button()
        Me.okbtn = New System.Windows.Forms.Button()
        Me.anapanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'mesaj
        '
        Me.mesaj.BackColor = System.Drawing.Color.White
        Me.anapanel.SetColumnSpan(Me.mesaj, 2)
        Me.mesaj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mesaj.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.mesaj.Location = New System.Drawing.Point(0, 0)
        Me.mesaj.Margin = New System.Windows.Forms.Padding(0)
        Me.mesaj.Name = "mesaj"
        Me.mesaj.Size = New System.Drawing.Size(423, 143)
        Me.mesaj.TabIndex = 0
        Me.mesaj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 2
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anapanel.Controls.Add(Me.cncbtn, 1, 1)
        Me.anapanel.Controls.Add(Me.okbtn, 0, 1)
        Me.anapanel.Controls.Add(Me.mesaj, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 2
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.anapanel.Size = New System.Drawing.Size(423, 218)
        Me.anapanel.TabIndex = 2
        '
        'cncbtn
        '
        Me.cncbtn.BackColor = System.Drawing.Color.Red
        Me.cncbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cncbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.cncbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cncbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.cncbtn.ForeColor = System.Drawing.Color.White
        Me.cncbtn.Location = New System.Drawing.Point(211, 143)
        Me.cncbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.cncbtn.Name = "cncbtn"
        Me.cncbtn.Size = New System.Drawing.Size(212, 75)
        Me.cncbtn.TabIndex = 2
        Me.cncbtn.TabStop = False
        Me.cncbtn.Text = "Cancel"
        Me.cncbtn.UseVisualStyleBackColor = False
        '
        'okbtn
        '
        Me.okbtn.BackColor = System.Drawing.Color.Red
        Me.okbtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.okbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.okbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.okbtn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.okbtn.ForeColor = System.Drawing.Color.White
        Me.okbtn.Location = New System.Drawing.Point(0, 143)
        Me.okbtn.Margin = New System.Windows.Forms.Padding(0)
        Me.okbtn.Name = "okbtn"
        Me.okbtn.Size = New System.Drawing.Size(211, 75)
        Me.okbtn.TabIndex = 1
        Me.okbtn.TabStop = False
        Me.okbtn.Text = "Ok"
        Me.okbtn.UseVisualStyleBackColor = False
        '
        'mesajBoxfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(423, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "mesajBoxfrm"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mesaj As System.Windows.Forms.Label
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cncbtn As System.Windows.Forms.Button
    Friend WithEvents okbtn As System.Windows.Forms.Button

End Class
