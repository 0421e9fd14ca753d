<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class depoisteklistesiFRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(depoisteklistesiFRM))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.sec = New System.Windows.Forms.Button()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.liste = New System.Windows.Forms.DataGridView()
        Me.depoisteklistesi = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        CType(Me.liste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 2
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.anapanel.Controls.Add(Me.sec, 0, 2)
        Me.anapanel.Controls.Add(Me.vazgec, 0, 2)
        Me.anapanel.Controls.Add(Me.liste, 0, 1)
        Me.anapanel.Controls.Add(Me.depoisteklistesi, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 3
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.anapanel.Size = New System.Drawing.Size(585, 483)
        Me.anapanel.TabIndex = 2
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(0, 408)
        Me.sec.Margin = New System.Windows.Forms.Padding(0)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(292, 75)
        Me.sec.TabIndex = 3
        Me.sec.Text = "Seç"
        Me.sec.UseVisualStyleBackColor = False
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Red
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(292, 408)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(293, 75)
        Me.vazgec.TabIndex = 2
        Me.vazgec.Text = "Vazgeç"
        Me.vazgec.UseVisualStyleBackColor = False
        '
        'liste
        '
        Me.liste.AllowUserToAddRows = False
        Me.liste.AllowUserToDeleteRows = False
        Me.liste.BackgroundColor = System.Drawing.Color.White
        Me.liste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.liste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.anapanel.SetColumnSpan(Me.liste, 2)
        Me.liste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.liste.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.liste.GridColor = System.Drawing.Color.White
        Me.liste.Location = New System.Drawing.Point(0, 40)
        Me.liste.Margin = New System.Windows.Forms.Padding(0)
        Me.liste.Name = "liste"
        Me.liste.ReadOnly = True
        Me.liste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.liste.Size = New System.Drawing.Size(585, 368)
        Me.liste.TabIndex = 0
        '
        'depoisteklistesi
        '
        Me.anapanel.SetColumnSpan(Me.depoisteklistesi, 2)
        Me.depoisteklistesi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.depoisteklistesi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.depoisteklistesi.Image = CType(resources.GetObject("depoisteklistesi.Image"), System.Drawing.Image)
        Me.depoisteklistesi.Location = New System.Drawing.Point(0, 0)
        Me.depoisteklistesi.Margin = New System.Windows.Forms.Padding(0)
        Me.depoisteklistesi.Name = "depoisteklistesi"
        Me.depoisteklistesi.Size = New System.Drawing.Size(585, 40)
        Me.depoisteklistesi.TabIndex = 4
        Me.depoisteklistesi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'depoisteklistesiFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 483)
        Me.ControlBox = False
        Me.Controls.Add(Me.anapanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "depoisteklistesiFRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.anapanel.ResumeLayout(False)
        CType(Me.liste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents liste As System.Windows.Forms.DataGridView
    Friend WithEvents depoisteklistesi As System.Windows.Forms.Label
End Class
