<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class grupsecf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(grupsecf))
        Me.tw = New System.Windows.Forms.TreeView()
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.yenigurup = New System.Windows.Forms.Button()
        Me.gurupsec = New System.Windows.Forms.Label()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.sec = New System.Windows.Forms.Button()
        Me.anapanel.SuspendLayout
        Me.SuspendLayout
        '
        'tw
        '
        Me.tw.BackColor = System.Drawing.Color.White
        Me.tw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.anapanel.SetColumnSpan(Me.tw, 3)
        Me.tw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tw.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.tw.Location = New System.Drawing.Point(0, 40)
        Me.tw.Margin = New System.Windows.Forms.Padding(0)
        Me.tw.Name = "tw"
        Me.tw.Size = New System.Drawing.Size(479, 372)
        Me.tw.TabIndex = 0
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 3
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.anapanel.Controls.Add(Me.yenigurup, 0, 2)
        Me.anapanel.Controls.Add(Me.tw, 0, 1)
        Me.anapanel.Controls.Add(Me.gurupsec, 0, 0)
        Me.anapanel.Controls.Add(Me.vazgec, 2, 2)
        Me.anapanel.Controls.Add(Me.sec, 1, 2)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75!))
        Me.anapanel.Size = New System.Drawing.Size(479, 487)
        Me.anapanel.TabIndex = 1
        '
        'yenigurup
        '
        Me.yenigurup.BackColor = System.Drawing.Color.Red
        Me.yenigurup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.yenigurup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.yenigurup.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.yenigurup.ForeColor = System.Drawing.Color.White
        Me.yenigurup.Location = New System.Drawing.Point(0, 412)
        Me.yenigurup.Margin = New System.Windows.Forms.Padding(0)
        Me.yenigurup.Name = "yenigurup"
        Me.yenigurup.Size = New System.Drawing.Size(159, 75)
        Me.yenigurup.TabIndex = 5
        Me.yenigurup.Text = "Seç"
        Me.yenigurup.UseVisualStyleBackColor = false
        '
        'gurupsec
        '
        Me.anapanel.SetColumnSpan(Me.gurupsec, 3)
        Me.gurupsec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gurupsec.Image = CType(resources.GetObject("gurupsec.Image"),System.Drawing.Image)
        Me.gurupsec.Location = New System.Drawing.Point(0, 0)
        Me.gurupsec.Margin = New System.Windows.Forms.Padding(0)
        Me.gurupsec.Name = "gurupsec"
        Me.gurupsec.Size = New System.Drawing.Size(479, 40)
        Me.gurupsec.TabIndex = 4
        Me.gurupsec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Red
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(318, 412)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(161, 75)
        Me.vazgec.TabIndex = 3
        Me.vazgec.Text = "Vazgeç"
        Me.vazgec.UseVisualStyleBackColor = false
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(159, 412)
        Me.sec.Margin = New System.Windows.Forms.Padding(0)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(159, 75)
        Me.sec.TabIndex = 2
        Me.sec.Text = "Seç"
        Me.sec.UseVisualStyleBackColor = false
        '
        'grupsecf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10!, 19!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(479, 487)
        Me.ControlBox = false
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "grupsecf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents tw As System.Windows.Forms.TreeView
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents gurupsec As System.Windows.Forms.Label
    Friend WithEvents yenigurup As System.Windows.Forms.Button
End Class
