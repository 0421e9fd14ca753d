<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class promasyonFrm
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
        Me.kayit = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.grd = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'kayit
        '
        Me.kayit.Dock = System.Windows.Forms.DockStyle.Left
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.Location = New System.Drawing.Point(0, 279)
        Me.kayit.Margin = New System.Windows.Forms.Padding(0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(140, 40)
        Me.kayit.TabIndex = 2
        Me.kayit.Text = "Kaydet"
        Me.kayit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.grd, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kayit, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(742, 319)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'grd
        '
        Me.grd.BackgroundColor = System.Drawing.Color.White
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ColumnHeadersHeight = 30
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.GridColor = System.Drawing.Color.WhiteSmoke
        Me.grd.Location = New System.Drawing.Point(1, 0)
        Me.grd.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.grd.Name = "grd"
        Me.grd.RowHeadersWidth = 30
        Me.grd.Size = New System.Drawing.Size(741, 279)
        Me.grd.TabIndex = 1
        '
        'promasyonFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(742, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "promasyonFrm"
        Me.Text = "promasyon"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grd As System.Windows.Forms.DataGridView
End Class
