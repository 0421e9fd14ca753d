<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class iptalsebebiFRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(iptalsebebiFRM))
        Me.nottext = New System.Windows.Forms.TextBox()
        Me.cID = New System.Windows.Forms.Label()
        Me.ugrp = New System.Windows.Forms.TableLayoutPanel()
        Me.secme = New System.Windows.Forms.Button()
        Me.sec = New System.Windows.Forms.Button()
        Me.ana = New System.Windows.Forms.TableLayoutPanel()
        Me.iptalsebebinedir = New System.Windows.Forms.Label()
        Me.ana.SuspendLayout()
        Me.SuspendLayout()
        '
        'nottext
        '
        Me.ana.SetColumnSpan(Me.nottext, 4)
        Me.nottext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nottext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.nottext.Location = New System.Drawing.Point(3, 49)
        Me.nottext.MaxLength = 150
        Me.nottext.Multiline = True
        Me.nottext.Name = "nottext"
        Me.nottext.Size = New System.Drawing.Size(388, 109)
        Me.nottext.TabIndex = 0
        '
        'cID
        '
        Me.cID.AutoSize = True
        Me.cID.Location = New System.Drawing.Point(3, 161)
        Me.cID.Name = "cID"
        Me.cID.Size = New System.Drawing.Size(0, 15)
        Me.cID.TabIndex = 5
        Me.cID.Visible = False
        '
        'ugrp
        '
        Me.ugrp.ColumnCount = 1
        Me.ana.SetColumnSpan(Me.ugrp, 4)
        Me.ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.ugrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ugrp.Location = New System.Drawing.Point(0, 248)
        Me.ugrp.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrp.Name = "ugrp"
        Me.ugrp.RowCount = 1
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 279.0!))
        Me.ugrp.Size = New System.Drawing.Size(394, 279)
        Me.ugrp.TabIndex = 6
        '
        'secme
        '
        Me.secme.BackColor = System.Drawing.Color.Indigo
        Me.secme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.secme.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.secme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.secme.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.secme.ForeColor = System.Drawing.Color.White
        Me.secme.Location = New System.Drawing.Point(294, 161)
        Me.secme.Margin = New System.Windows.Forms.Padding(0)
        Me.secme.Name = "secme"
        Me.secme.Size = New System.Drawing.Size(100, 87)
        Me.secme.TabIndex = 2
        Me.secme.Text = "Vazgeç"
        Me.secme.UseVisualStyleBackColor = False
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(196, 161)
        Me.sec.Margin = New System.Windows.Forms.Padding(0)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(98, 87)
        Me.sec.TabIndex = 1
        Me.sec.Text = "Seç"
        Me.sec.UseVisualStyleBackColor = False
        '
        'ana
        '
        Me.ana.ColumnCount = 4
        Me.ana.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ana.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ana.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ana.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ana.Controls.Add(Me.nottext, 0, 1)
        Me.ana.Controls.Add(Me.cID, 0, 2)
        Me.ana.Controls.Add(Me.ugrp, 0, 3)
        Me.ana.Controls.Add(Me.secme, 3, 2)
        Me.ana.Controls.Add(Me.sec, 2, 2)
        Me.ana.Controls.Add(Me.iptalsebebinedir, 0, 0)
        Me.ana.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ana.Location = New System.Drawing.Point(0, 0)
        Me.ana.Margin = New System.Windows.Forms.Padding(0)
        Me.ana.Name = "ana"
        Me.ana.RowCount = 4
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ana.Size = New System.Drawing.Size(394, 527)
        Me.ana.TabIndex = 6
        Me.ana.TabStop = True
        '
        'iptalsebebinedir
        '
        Me.ana.SetColumnSpan(Me.iptalsebebinedir, 4)
        Me.iptalsebebinedir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.iptalsebebinedir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.iptalsebebinedir.Image = CType(resources.GetObject("iptalsebebinedir.Image"), System.Drawing.Image)
        Me.iptalsebebinedir.Location = New System.Drawing.Point(0, 0)
        Me.iptalsebebinedir.Margin = New System.Windows.Forms.Padding(0)
        Me.iptalsebebinedir.Name = "iptalsebebinedir"
        Me.iptalsebebinedir.Size = New System.Drawing.Size(394, 46)
        Me.iptalsebebinedir.TabIndex = 7
        Me.iptalsebebinedir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iptalsebebiFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(394, 527)
        Me.ControlBox = False
        Me.Controls.Add(Me.ana)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "iptalsebebiFRM"
        Me.ana.ResumeLayout(False)
        Me.ana.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nottext As System.Windows.Forms.TextBox
    Friend WithEvents ana As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cID As System.Windows.Forms.Label
    Friend WithEvents ugrp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents secme As System.Windows.Forms.Button
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents iptalsebebinedir As System.Windows.Forms.Label
End Class
