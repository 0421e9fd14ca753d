<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kasayarlari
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kasayarlari))
        Me.kasaadi = New System.Windows.Forms.Label()
        Me.YAZICIYOLUC = New System.Windows.Forms.ComboBox()
        Me.YAZICIMIC = New System.Windows.Forms.CheckBox()
        Me.RESTORANTMIC = New System.Windows.Forms.CheckBox()
        Me.yaziciyol = New System.Windows.Forms.Label()
        Me.mutfakyazicimi = New System.Windows.Forms.Label()
        Me.restoranmi = New System.Windows.Forms.Label()
        Me.kasa = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.kayit = New System.Windows.Forms.Button()
        Me.yedekyolulbl = New System.Windows.Forms.Label()
        Me.YEDEKSURUCUSU = New System.Windows.Forms.ComboBox()
        Me.siparisekranimi = New System.Windows.Forms.Label()
        Me.siparismi = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'kasaadi
        '
        Me.kasaadi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kasaadi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasaadi.Location = New System.Drawing.Point(202, 1)
        Me.kasaadi.Margin = New System.Windows.Forms.Padding(1)
        Me.kasaadi.Name = "kasaadi"
        Me.kasaadi.Size = New System.Drawing.Size(234, 38)
        Me.kasaadi.TabIndex = 7
        Me.kasaadi.Text = "Label1"
        Me.kasaadi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'YAZICIYOLUC
        '
        Me.YAZICIYOLUC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YAZICIYOLUC.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.YAZICIYOLUC.FormattingEnabled = True
        Me.YAZICIYOLUC.Location = New System.Drawing.Point(202, 121)
        Me.YAZICIYOLUC.Margin = New System.Windows.Forms.Padding(1)
        Me.YAZICIYOLUC.Name = "YAZICIYOLUC"
        Me.YAZICIYOLUC.Size = New System.Drawing.Size(62, 32)
        Me.YAZICIYOLUC.TabIndex = 6
        '
        'YAZICIMIC
        '
        Me.YAZICIMIC.AutoSize = True
        Me.YAZICIMIC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.YAZICIMIC.Location = New System.Drawing.Point(202, 81)
        Me.YAZICIMIC.Margin = New System.Windows.Forms.Padding(1)
        Me.YAZICIMIC.Name = "YAZICIMIC"
        Me.YAZICIMIC.Size = New System.Drawing.Size(234, 38)
        Me.YAZICIMIC.TabIndex = 5
        Me.YAZICIMIC.Tag = ""
        Me.YAZICIMIC.UseVisualStyleBackColor = True
        '
        'RESTORANTMIC
        '
        Me.RESTORANTMIC.AutoSize = True
        Me.RESTORANTMIC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RESTORANTMIC.Location = New System.Drawing.Point(202, 41)
        Me.RESTORANTMIC.Margin = New System.Windows.Forms.Padding(1)
        Me.RESTORANTMIC.Name = "RESTORANTMIC"
        Me.RESTORANTMIC.Size = New System.Drawing.Size(234, 38)
        Me.RESTORANTMIC.TabIndex = 4
        Me.RESTORANTMIC.Tag = ""
        Me.RESTORANTMIC.UseVisualStyleBackColor = True
        '
        'yaziciyol
        '
        Me.yaziciyol.Dock = System.Windows.Forms.DockStyle.Top
        Me.yaziciyol.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yaziciyol.Image = CType(resources.GetObject("yaziciyol.Image"), System.Drawing.Image)
        Me.yaziciyol.Location = New System.Drawing.Point(0, 120)
        Me.yaziciyol.Margin = New System.Windows.Forms.Padding(0)
        Me.yaziciyol.Name = "yaziciyol"
        Me.yaziciyol.Size = New System.Drawing.Size(201, 37)
        Me.yaziciyol.TabIndex = 2
        Me.yaziciyol.Text = "Label1"
        Me.yaziciyol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mutfakyazicimi
        '
        Me.mutfakyazicimi.Dock = System.Windows.Forms.DockStyle.Top
        Me.mutfakyazicimi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.mutfakyazicimi.Image = CType(resources.GetObject("mutfakyazicimi.Image"), System.Drawing.Image)
        Me.mutfakyazicimi.Location = New System.Drawing.Point(0, 80)
        Me.mutfakyazicimi.Margin = New System.Windows.Forms.Padding(0)
        Me.mutfakyazicimi.Name = "mutfakyazicimi"
        Me.mutfakyazicimi.Size = New System.Drawing.Size(201, 37)
        Me.mutfakyazicimi.TabIndex = 1
        Me.mutfakyazicimi.Text = "mutfakyazicimi"
        Me.mutfakyazicimi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'restoranmi
        '
        Me.restoranmi.Dock = System.Windows.Forms.DockStyle.Top
        Me.restoranmi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.restoranmi.Image = CType(resources.GetObject("restoranmi.Image"), System.Drawing.Image)
        Me.restoranmi.Location = New System.Drawing.Point(0, 40)
        Me.restoranmi.Margin = New System.Windows.Forms.Padding(0)
        Me.restoranmi.Name = "restoranmi"
        Me.restoranmi.Size = New System.Drawing.Size(201, 37)
        Me.restoranmi.TabIndex = 0
        Me.restoranmi.Text = "restoranmi"
        Me.restoranmi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'kasa
        '
        Me.kasa.Dock = System.Windows.Forms.DockStyle.Top
        Me.kasa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kasa.Image = CType(resources.GetObject("kasa.Image"), System.Drawing.Image)
        Me.kasa.Location = New System.Drawing.Point(0, 0)
        Me.kasa.Margin = New System.Windows.Forms.Padding(0)
        Me.kasa.Name = "kasa"
        Me.kasa.Size = New System.Drawing.Size(201, 37)
        Me.kasa.TabIndex = 3
        Me.kasa.Text = "Label1"
        Me.kasa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 201.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.kasa, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.restoranmi, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.mutfakyazicimi, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.yaziciyol, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.RESTORANTMIC, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.YAZICIMIC, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.YAZICIYOLUC, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.kasaadi, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.kayit, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.yedekyolulbl, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.YEDEKSURUCUSU, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.siparisekranimi, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.siparismi, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(437, 288)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'kayit
        '
        Me.kayit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.kayit.Location = New System.Drawing.Point(202, 240)
        Me.kayit.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.kayit.Name = "kayit"
        Me.kayit.Size = New System.Drawing.Size(233, 46)
        Me.kayit.TabIndex = 8
        Me.kayit.Text = "Button1"
        Me.kayit.UseVisualStyleBackColor = True
        '
        'yedekyolulbl
        '
        Me.yedekyolulbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.yedekyolulbl.Image = CType(resources.GetObject("yedekyolulbl.Image"), System.Drawing.Image)
        Me.yedekyolulbl.Location = New System.Drawing.Point(0, 160)
        Me.yedekyolulbl.Margin = New System.Windows.Forms.Padding(0)
        Me.yedekyolulbl.Name = "yedekyolulbl"
        Me.yedekyolulbl.Size = New System.Drawing.Size(201, 37)
        Me.yedekyolulbl.TabIndex = 9
        Me.yedekyolulbl.Text = "Label1"
        Me.yedekyolulbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'YEDEKSURUCUSU
        '
        Me.YEDEKSURUCUSU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YEDEKSURUCUSU.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.YEDEKSURUCUSU.FormattingEnabled = True
        Me.YEDEKSURUCUSU.Location = New System.Drawing.Point(202, 161)
        Me.YEDEKSURUCUSU.Margin = New System.Windows.Forms.Padding(1)
        Me.YEDEKSURUCUSU.Name = "YEDEKSURUCUSU"
        Me.YEDEKSURUCUSU.Size = New System.Drawing.Size(62, 32)
        Me.YEDEKSURUCUSU.TabIndex = 10
        '
        'siparisekranimi
        '
        Me.siparisekranimi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.siparisekranimi.Image = CType(resources.GetObject("siparisekranimi.Image"), System.Drawing.Image)
        Me.siparisekranimi.Location = New System.Drawing.Point(0, 200)
        Me.siparisekranimi.Margin = New System.Windows.Forms.Padding(0)
        Me.siparisekranimi.Name = "siparisekranimi"
        Me.siparisekranimi.Size = New System.Drawing.Size(201, 37)
        Me.siparisekranimi.TabIndex = 11
        Me.siparisekranimi.Text = "Label1"
        Me.siparisekranimi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'siparismi
        '
        Me.siparismi.AutoSize = True
        Me.siparismi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.siparismi.Location = New System.Drawing.Point(202, 201)
        Me.siparismi.Margin = New System.Windows.Forms.Padding(1)
        Me.siparismi.Name = "siparismi"
        Me.siparismi.Size = New System.Drawing.Size(234, 38)
        Me.siparismi.TabIndex = 12
        Me.siparismi.Tag = ""
        Me.siparismi.UseVisualStyleBackColor = True
        '
        'kasayarlari
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "kasayarlari"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kasaadi As System.Windows.Forms.Label
    Friend WithEvents YAZICIYOLUC As System.Windows.Forms.ComboBox
    Friend WithEvents YAZICIMIC As System.Windows.Forms.CheckBox
    Friend WithEvents RESTORANTMIC As System.Windows.Forms.CheckBox
    Friend WithEvents yaziciyol As System.Windows.Forms.Label
    Friend WithEvents mutfakyazicimi As System.Windows.Forms.Label
    Friend WithEvents restoranmi As System.Windows.Forms.Label
    Friend WithEvents kasa As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents kayit As System.Windows.Forms.Button
    Friend WithEvents yedekyolulbl As System.Windows.Forms.Label
    Friend WithEvents YEDEKSURUCUSU As System.Windows.Forms.ComboBox
    Friend WithEvents siparisekranimi As System.Windows.Forms.Label
    Friend WithEvents siparismi As System.Windows.Forms.CheckBox
End Class
