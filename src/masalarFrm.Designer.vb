<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class masalarFrm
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
        components = New System.ComponentModel.Container
        Me.dizilim = New System.Windows.Forms.TabControl
        Me.dolubosPanel = New System.Windows.Forms.TableLayoutPanel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.anaTablo = New System.Windows.Forms.TableLayoutPanel
        Me.anaTablo.SuspendLayout()
        Me.SuspendLayout()
        '
        'dizilim
        '
        Me.dizilim.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dizilim.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.dizilim.HotTrack = True
        Me.dizilim.ItemSize = New System.Drawing.Size(80, 50)
        Me.dizilim.Location = New System.Drawing.Point(180, 0)
        Me.dizilim.Margin = New System.Windows.Forms.Padding(0)
        Me.dizilim.Name = "dizilim"
        Me.dizilim.SelectedIndex = 0
        Me.dizilim.Size = New System.Drawing.Size(991, 560)
        Me.dizilim.TabIndex = 0
        Me.dizilim.TabStop = False
        '
        'dolubosPanel
        '
        Me.dolubosPanel.BackColor = System.Drawing.Color.White
        Me.dolubosPanel.ColumnCount = 1
        Me.dolubosPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.dolubosPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.dolubosPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dolubosPanel.Location = New System.Drawing.Point(0, 0)
        Me.dolubosPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.dolubosPanel.Name = "dolubosPanel"
        Me.dolubosPanel.RowCount = 1
        Me.dolubosPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.dolubosPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 560.0!))
        Me.dolubosPanel.Size = New System.Drawing.Size(180, 560)
        Me.dolubosPanel.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 120000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.Black
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.StripAmpersands = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'anaTablo
        '
        Me.anaTablo.ColumnCount = 2
        Me.anaTablo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.anaTablo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaTablo.Controls.Add(Me.dizilim, 1, 0)
        Me.anaTablo.Controls.Add(Me.dolubosPanel, 0, 0)
        Me.anaTablo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anaTablo.Location = New System.Drawing.Point(0, 0)
        Me.anaTablo.Margin = New System.Windows.Forms.Padding(0)
        Me.anaTablo.Name = "anaTablo"
        Me.anaTablo.RowCount = 1
        Me.anaTablo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anaTablo.Size = New System.Drawing.Size(1171, 560)
        Me.anaTablo.TabIndex = 1
        '
        'masalarFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1171, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.anaTablo)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "masalarFrm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.anaTablo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dizilim As System.Windows.Forms.TabControl
    Friend WithEvents dolubosPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents anaTablo As System.Windows.Forms.TableLayoutPanel
End Class
