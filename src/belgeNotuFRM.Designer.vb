<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class belgeNotuFRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(belgeNotuFRM))
        Me.sec = New System.Windows.Forms.Button()
        Me.vazgec = New System.Windows.Forms.Button()
        Me.ana = New System.Windows.Forms.TableLayoutPanel()
        Me.nottext = New System.Windows.Forms.TextBox()
        Me.cID = New System.Windows.Forms.Label()
        Me.ugrp = New System.Windows.Forms.TableLayoutPanel()
        Me.belgenotu = New System.Windows.Forms.Label()
        Me.ana.SuspendLayout()
        Me.SuspendLayout()
        '
        'sec
        '
        Me.sec.BackColor = System.Drawing.Color.Red
        Me.sec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.sec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sec.ForeColor = System.Drawing.Color.White
        Me.sec.Location = New System.Drawing.Point(200, 140)
        Me.sec.Margin = New System.Windows.Forms.Padding(0)
        Me.sec.Name = "sec"
        Me.sec.Size = New System.Drawing.Size(100, 75)
        Me.sec.TabIndex = 1
        Me.sec.Text = "Seç"
        Me.sec.UseVisualStyleBackColor = False
        '
        'vazgec
        '
        Me.vazgec.BackColor = System.Drawing.Color.Indigo
        Me.vazgec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vazgec.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.vazgec.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vazgec.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.vazgec.ForeColor = System.Drawing.Color.White
        Me.vazgec.Location = New System.Drawing.Point(300, 140)
        Me.vazgec.Margin = New System.Windows.Forms.Padding(0)
        Me.vazgec.Name = "vazgec"
        Me.vazgec.Size = New System.Drawing.Size(100, 75)
        Me.vazgec.TabIndex = 2
        Me.vazgec.Text = "Vazgeç"
        Me.vazgec.UseVisualStyleBackColor = False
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
        Me.ana.Controls.Add(Me.vazgec, 3, 2)
        Me.ana.Controls.Add(Me.sec, 2, 2)
        Me.ana.Controls.Add(Me.belgenotu, 0, 0)
        Me.ana.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ana.Location = New System.Drawing.Point(0, 0)
        Me.ana.Margin = New System.Windows.Forms.Padding(0)
        Me.ana.Name = "ana"
        Me.ana.RowCount = 4
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ana.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ana.Size = New System.Drawing.Size(400, 533)
        Me.ana.TabIndex = 5
        Me.ana.TabStop = True
        '
        'nottext
        '
        Me.ana.SetColumnSpan(Me.nottext, 4)
        Me.nottext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nottext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.nottext.Location = New System.Drawing.Point(3, 43)
        Me.nottext.MaxLength = 150
        Me.nottext.Multiline = True
        Me.nottext.Name = "nottext"
        Me.nottext.Size = New System.Drawing.Size(394, 94)
        Me.nottext.TabIndex = 0
        '
        'cID
        '
        Me.cID.AutoSize = True
        Me.cID.Location = New System.Drawing.Point(3, 140)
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
        Me.ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.ugrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ugrp.Location = New System.Drawing.Point(0, 215)
        Me.ugrp.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrp.Name = "ugrp"
        Me.ugrp.RowCount = 1
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 318.0!))
        Me.ugrp.Size = New System.Drawing.Size(400, 318)
        Me.ugrp.TabIndex = 6
        '
        'belgenotu
        '
        Me.ana.SetColumnSpan(Me.belgenotu, 4)
        Me.belgenotu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.belgenotu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.belgenotu.Image = CType(resources.GetObject("belgenotu.Image"), System.Drawing.Image)
        Me.belgenotu.Location = New System.Drawing.Point(0, 0)
        Me.belgenotu.Margin = New System.Windows.Forms.Padding(0)
        Me.belgenotu.Name = "belgenotu"
        Me.belgenotu.Size = New System.Drawing.Size(400, 40)
        Me.belgenotu.TabIndex = 7
        Me.belgenotu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'belgeNotuFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.ana)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "belgeNotuFRM"
        Me.Opacity = 0.95R
        Me.Text = "Belge Notu Gir"
        Me.ana.ResumeLayout(False)
        Me.ana.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sec As System.Windows.Forms.Button
    Friend WithEvents vazgec As System.Windows.Forms.Button
    Friend WithEvents ana As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents nottext As System.Windows.Forms.TextBox
    Friend WithEvents cID As System.Windows.Forms.Label
    Friend WithEvents ugrp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents belgenotu As System.Windows.Forms.Label
End Class
