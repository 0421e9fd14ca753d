<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tahsilat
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tahsilat))
        Me.anaPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.indirilen = New System.Windows.Forms.Button()
        Me.yazici = New System.Windows.Forms.Button()
        Me.p1 = New System.Windows.Forms.Button()
        Me.p2 = New System.Windows.Forms.Button()
        Me.p3 = New System.Windows.Forms.Button()
        Me.p4 = New System.Windows.Forms.Button()
        Me.p5 = New System.Windows.Forms.Button()
        Me.p6 = New System.Windows.Forms.Button()
        Me.p7 = New System.Windows.Forms.Button()
        Me.tp = New System.Windows.Forms.Button()
        Me.t1 = New System.Windows.Forms.Button()
        Me.t2 = New System.Windows.Forms.Button()
        Me.t3 = New System.Windows.Forms.Button()
        Me.t4 = New System.Windows.Forms.Button()
        Me.t5 = New System.Windows.Forms.Button()
        Me.t6 = New System.Windows.Forms.Button()
        Me.kapat = New System.Windows.Forms.Button()
        Me.r0 = New System.Windows.Forms.Button()
        Me.r7 = New System.Windows.Forms.Button()
        Me.r4 = New System.Windows.Forms.Button()
        Me.r1 = New System.Windows.Forms.Button()
        Me.rn = New System.Windows.Forms.Button()
        Me.r8 = New System.Windows.Forms.Button()
        Me.r5 = New System.Windows.Forms.Button()
        Me.r2 = New System.Windows.Forms.Button()
        Me.c = New System.Windows.Forms.Button()
        Me.r9 = New System.Windows.Forms.Button()
        Me.r6 = New System.Windows.Forms.Button()
        Me.r3 = New System.Windows.Forms.Button()
        Me.tutarPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.paraUstuText = New System.Windows.Forms.Label()
        Me.toplamButon = New System.Windows.Forms.Button()
        Me.tahilButon = New System.Windows.Forms.Button()
        Me.paraUsutuButon = New System.Windows.Forms.Button()
        Me.toplam = New System.Windows.Forms.Label()
        Me.tahsilatPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.panelTahsilat = New System.Windows.Forms.Panel()
        Me.tahsilText = New System.Windows.Forms.TextBox()
        Me.paraBirimiPAnel = New System.Windows.Forms.Panel()
        Me.paraBirimi = New System.Windows.Forms.ComboBox()
        Me.t = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.b3 = New System.Windows.Forms.Button()
        Me.t9 = New System.Windows.Forms.Button()
        Me.indirim = New System.Windows.Forms.Button()
        Me.fatura = New System.Windows.Forms.Button()
        Me.yaziciFis = New System.Windows.Forms.Button()
        Me.fis = New System.Windows.Forms.Button()
        Me.yuvarlama = New System.Windows.Forms.Button()
        Me.t7 = New System.Windows.Forms.Button()
        Me.t8 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.anaPanel.SuspendLayout()
        Me.tutarPanel.SuspendLayout()
        Me.tahsilatPanel.SuspendLayout()
        Me.panelTahsilat.SuspendLayout()
        Me.paraBirimiPAnel.SuspendLayout()
        Me.SuspendLayout()
        '
        'anaPanel
        '
        resources.ApplyResources(Me.anaPanel, "anaPanel")
        Me.anaPanel.Controls.Add(Me.indirilen, 2, 2)
        Me.anaPanel.Controls.Add(Me.yazici, 4, 7)
        Me.anaPanel.Controls.Add(Me.p1, 0, 0)
        Me.anaPanel.Controls.Add(Me.p2, 0, 1)
        Me.anaPanel.Controls.Add(Me.p3, 0, 2)
        Me.anaPanel.Controls.Add(Me.p4, 0, 3)
        Me.anaPanel.Controls.Add(Me.p5, 0, 4)
        Me.anaPanel.Controls.Add(Me.p6, 0, 5)
        Me.anaPanel.Controls.Add(Me.p7, 0, 6)
        Me.anaPanel.Controls.Add(Me.tp, 0, 7)
        Me.anaPanel.Controls.Add(Me.t1, 5, 0)
        Me.anaPanel.Controls.Add(Me.t2, 5, 1)
        Me.anaPanel.Controls.Add(Me.t3, 5, 2)
        Me.anaPanel.Controls.Add(Me.t4, 5, 3)
        Me.anaPanel.Controls.Add(Me.t5, 5, 4)
        Me.anaPanel.Controls.Add(Me.t6, 5, 5)
        Me.anaPanel.Controls.Add(Me.kapat, 5, 7)
        Me.anaPanel.Controls.Add(Me.r0, 1, 6)
        Me.anaPanel.Controls.Add(Me.r7, 1, 5)
        Me.anaPanel.Controls.Add(Me.r4, 1, 4)
        Me.anaPanel.Controls.Add(Me.r1, 1, 3)
        Me.anaPanel.Controls.Add(Me.rn, 2, 6)
        Me.anaPanel.Controls.Add(Me.r8, 2, 5)
        Me.anaPanel.Controls.Add(Me.r5, 2, 4)
        Me.anaPanel.Controls.Add(Me.r2, 2, 3)
        Me.anaPanel.Controls.Add(Me.c, 3, 6)
        Me.anaPanel.Controls.Add(Me.r9, 3, 5)
        Me.anaPanel.Controls.Add(Me.r6, 3, 4)
        Me.anaPanel.Controls.Add(Me.r3, 3, 3)
        Me.anaPanel.Controls.Add(Me.tutarPanel, 1, 0)
        Me.anaPanel.Controls.Add(Me.t, 4, 2)
        Me.anaPanel.Controls.Add(Me.b2, 4, 3)
        Me.anaPanel.Controls.Add(Me.b3, 4, 4)
        Me.anaPanel.Controls.Add(Me.t9, 4, 5)
        Me.anaPanel.Controls.Add(Me.indirim, 1, 2)
        Me.anaPanel.Controls.Add(Me.fatura, 1, 7)
        Me.anaPanel.Controls.Add(Me.yaziciFis, 2, 7)
        Me.anaPanel.Controls.Add(Me.fis, 3, 7)
        Me.anaPanel.Controls.Add(Me.yuvarlama, 3, 2)
        Me.anaPanel.Controls.Add(Me.t7, 4, 6)
        Me.anaPanel.Controls.Add(Me.t8, 5, 6)
        Me.anaPanel.Name = "anaPanel"
        Me.ToolTip1.SetToolTip(Me.anaPanel, resources.GetString("anaPanel.ToolTip"))
        '
        'indirilen
        '
        resources.ApplyResources(Me.indirilen, "indirilen")
        Me.indirilen.BackColor = System.Drawing.Color.BlueViolet
        Me.indirilen.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.indirilen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.indirilen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.indirilen.ForeColor = System.Drawing.Color.White
        Me.indirilen.Name = "indirilen"
        Me.ToolTip1.SetToolTip(Me.indirilen, resources.GetString("indirilen.ToolTip"))
        Me.indirilen.UseVisualStyleBackColor = False
        '
        'yazici
        '
        resources.ApplyResources(Me.yazici, "yazici")
        Me.yazici.BackColor = System.Drawing.Color.BlueViolet
        Me.yazici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.yazici.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.yazici.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.yazici.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.yazici.ForeColor = System.Drawing.Color.White
        Me.yazici.Name = "yazici"
        Me.ToolTip1.SetToolTip(Me.yazici, resources.GetString("yazici.ToolTip"))
        Me.yazici.UseVisualStyleBackColor = False
        '
        'p1
        '
        resources.ApplyResources(Me.p1, "p1")
        Me.p1.BackColor = System.Drawing.Color.RoyalBlue
        Me.p1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p1.ForeColor = System.Drawing.Color.White
        Me.p1.Name = "p1"
        Me.ToolTip1.SetToolTip(Me.p1, resources.GetString("p1.ToolTip"))
        Me.p1.UseVisualStyleBackColor = False
        '
        'p2
        '
        resources.ApplyResources(Me.p2, "p2")
        Me.p2.BackColor = System.Drawing.Color.RoyalBlue
        Me.p2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p2.ForeColor = System.Drawing.Color.White
        Me.p2.Name = "p2"
        Me.ToolTip1.SetToolTip(Me.p2, resources.GetString("p2.ToolTip"))
        Me.p2.UseVisualStyleBackColor = False
        '
        'p3
        '
        resources.ApplyResources(Me.p3, "p3")
        Me.p3.BackColor = System.Drawing.Color.RoyalBlue
        Me.p3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p3.ForeColor = System.Drawing.Color.White
        Me.p3.Name = "p3"
        Me.ToolTip1.SetToolTip(Me.p3, resources.GetString("p3.ToolTip"))
        Me.p3.UseVisualStyleBackColor = False
        '
        'p4
        '
        resources.ApplyResources(Me.p4, "p4")
        Me.p4.BackColor = System.Drawing.Color.RoyalBlue
        Me.p4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p4.ForeColor = System.Drawing.Color.White
        Me.p4.Name = "p4"
        Me.ToolTip1.SetToolTip(Me.p4, resources.GetString("p4.ToolTip"))
        Me.p4.UseVisualStyleBackColor = False
        '
        'p5
        '
        resources.ApplyResources(Me.p5, "p5")
        Me.p5.BackColor = System.Drawing.Color.RoyalBlue
        Me.p5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p5.ForeColor = System.Drawing.Color.White
        Me.p5.Name = "p5"
        Me.ToolTip1.SetToolTip(Me.p5, resources.GetString("p5.ToolTip"))
        Me.p5.UseVisualStyleBackColor = False
        '
        'p6
        '
        resources.ApplyResources(Me.p6, "p6")
        Me.p6.BackColor = System.Drawing.Color.RoyalBlue
        Me.p6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p6.ForeColor = System.Drawing.Color.White
        Me.p6.Name = "p6"
        Me.ToolTip1.SetToolTip(Me.p6, resources.GetString("p6.ToolTip"))
        Me.p6.UseVisualStyleBackColor = False
        '
        'p7
        '
        resources.ApplyResources(Me.p7, "p7")
        Me.p7.BackColor = System.Drawing.Color.RoyalBlue
        Me.p7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.p7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.p7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.p7.ForeColor = System.Drawing.Color.White
        Me.p7.Name = "p7"
        Me.ToolTip1.SetToolTip(Me.p7, resources.GetString("p7.ToolTip"))
        Me.p7.UseVisualStyleBackColor = False
        '
        'tp
        '
        resources.ApplyResources(Me.tp, "tp")
        Me.tp.BackColor = System.Drawing.Color.Red
        Me.tp.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.tp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.tp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.tp.ForeColor = System.Drawing.Color.White
        Me.tp.Name = "tp"
        Me.ToolTip1.SetToolTip(Me.tp, resources.GetString("tp.ToolTip"))
        Me.tp.UseVisualStyleBackColor = False
        '
        't1
        '
        resources.ApplyResources(Me.t1, "t1")
        Me.t1.BackColor = System.Drawing.Color.DarkGreen
        Me.t1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t1.ForeColor = System.Drawing.Color.White
        Me.t1.Name = "t1"
        Me.t1.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.t1, resources.GetString("t1.ToolTip"))
        Me.t1.UseVisualStyleBackColor = False
        '
        't2
        '
        resources.ApplyResources(Me.t2, "t2")
        Me.t2.BackColor = System.Drawing.Color.DarkViolet
        Me.t2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t2.ForeColor = System.Drawing.Color.White
        Me.t2.Name = "t2"
        Me.t2.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.t2, resources.GetString("t2.ToolTip"))
        Me.t2.UseVisualStyleBackColor = False
        '
        't3
        '
        resources.ApplyResources(Me.t3, "t3")
        Me.t3.BackColor = System.Drawing.Color.OrangeRed
        Me.t3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t3.ForeColor = System.Drawing.Color.White
        Me.t3.Name = "t3"
        Me.t3.Tag = "4"
        Me.ToolTip1.SetToolTip(Me.t3, resources.GetString("t3.ToolTip"))
        Me.t3.UseVisualStyleBackColor = False
        '
        't4
        '
        resources.ApplyResources(Me.t4, "t4")
        Me.t4.BackColor = System.Drawing.Color.OrangeRed
        Me.t4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t4.ForeColor = System.Drawing.Color.White
        Me.t4.Name = "t4"
        Me.t4.Tag = "5"
        Me.ToolTip1.SetToolTip(Me.t4, resources.GetString("t4.ToolTip"))
        Me.t4.UseVisualStyleBackColor = False
        '
        't5
        '
        resources.ApplyResources(Me.t5, "t5")
        Me.t5.BackColor = System.Drawing.Color.OrangeRed
        Me.t5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t5.ForeColor = System.Drawing.Color.White
        Me.t5.Name = "t5"
        Me.t5.Tag = "6"
        Me.ToolTip1.SetToolTip(Me.t5, resources.GetString("t5.ToolTip"))
        Me.t5.UseVisualStyleBackColor = False
        '
        't6
        '
        resources.ApplyResources(Me.t6, "t6")
        Me.t6.BackColor = System.Drawing.Color.OrangeRed
        Me.t6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t6.ForeColor = System.Drawing.Color.White
        Me.t6.Name = "t6"
        Me.t6.Tag = "7"
        Me.ToolTip1.SetToolTip(Me.t6, resources.GetString("t6.ToolTip"))
        Me.t6.UseVisualStyleBackColor = False
        '
        'kapat
        '
        resources.ApplyResources(Me.kapat, "kapat")
        Me.kapat.BackColor = System.Drawing.Color.Red
        Me.kapat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.kapat.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.kapat.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.kapat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.kapat.ForeColor = System.Drawing.Color.White
        Me.kapat.Name = "kapat"
        Me.ToolTip1.SetToolTip(Me.kapat, resources.GetString("kapat.ToolTip"))
        Me.kapat.UseVisualStyleBackColor = False
        '
        'r0
        '
        resources.ApplyResources(Me.r0, "r0")
        Me.r0.BackColor = System.Drawing.Color.Red
        Me.r0.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r0.ForeColor = System.Drawing.Color.White
        Me.r0.Name = "r0"
        Me.ToolTip1.SetToolTip(Me.r0, resources.GetString("r0.ToolTip"))
        Me.r0.UseVisualStyleBackColor = False
        '
        'r7
        '
        resources.ApplyResources(Me.r7, "r7")
        Me.r7.BackColor = System.Drawing.Color.Red
        Me.r7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r7.ForeColor = System.Drawing.Color.White
        Me.r7.Name = "r7"
        Me.ToolTip1.SetToolTip(Me.r7, resources.GetString("r7.ToolTip"))
        Me.r7.UseVisualStyleBackColor = False
        '
        'r4
        '
        resources.ApplyResources(Me.r4, "r4")
        Me.r4.BackColor = System.Drawing.Color.Red
        Me.r4.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r4.ForeColor = System.Drawing.Color.White
        Me.r4.Name = "r4"
        Me.ToolTip1.SetToolTip(Me.r4, resources.GetString("r4.ToolTip"))
        Me.r4.UseVisualStyleBackColor = False
        '
        'r1
        '
        resources.ApplyResources(Me.r1, "r1")
        Me.r1.BackColor = System.Drawing.Color.Red
        Me.r1.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r1.ForeColor = System.Drawing.Color.White
        Me.r1.Name = "r1"
        Me.ToolTip1.SetToolTip(Me.r1, resources.GetString("r1.ToolTip"))
        Me.r1.UseVisualStyleBackColor = False
        '
        'rn
        '
        resources.ApplyResources(Me.rn, "rn")
        Me.rn.BackColor = System.Drawing.Color.Red
        Me.rn.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.rn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.rn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.rn.ForeColor = System.Drawing.Color.White
        Me.rn.Name = "rn"
        Me.ToolTip1.SetToolTip(Me.rn, resources.GetString("rn.ToolTip"))
        Me.rn.UseVisualStyleBackColor = False
        '
        'r8
        '
        resources.ApplyResources(Me.r8, "r8")
        Me.r8.BackColor = System.Drawing.Color.Red
        Me.r8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r8.ForeColor = System.Drawing.Color.White
        Me.r8.Name = "r8"
        Me.ToolTip1.SetToolTip(Me.r8, resources.GetString("r8.ToolTip"))
        Me.r8.UseVisualStyleBackColor = False
        '
        'r5
        '
        resources.ApplyResources(Me.r5, "r5")
        Me.r5.BackColor = System.Drawing.Color.Red
        Me.r5.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r5.ForeColor = System.Drawing.Color.White
        Me.r5.Name = "r5"
        Me.ToolTip1.SetToolTip(Me.r5, resources.GetString("r5.ToolTip"))
        Me.r5.UseVisualStyleBackColor = False
        '
        'r2
        '
        resources.ApplyResources(Me.r2, "r2")
        Me.r2.BackColor = System.Drawing.Color.Red
        Me.r2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r2.ForeColor = System.Drawing.Color.White
        Me.r2.Name = "r2"
        Me.ToolTip1.SetToolTip(Me.r2, resources.GetString("r2.ToolTip"))
        Me.r2.UseVisualStyleBackColor = False
        '
        'c
        '
        resources.ApplyResources(Me.c, "c")
        Me.c.BackColor = System.Drawing.Color.Red
        Me.c.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.c.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.c.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.c.ForeColor = System.Drawing.Color.White
        Me.c.Name = "c"
        Me.ToolTip1.SetToolTip(Me.c, resources.GetString("c.ToolTip"))
        Me.c.UseVisualStyleBackColor = False
        '
        'r9
        '
        resources.ApplyResources(Me.r9, "r9")
        Me.r9.BackColor = System.Drawing.Color.Red
        Me.r9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r9.ForeColor = System.Drawing.Color.White
        Me.r9.Name = "r9"
        Me.ToolTip1.SetToolTip(Me.r9, resources.GetString("r9.ToolTip"))
        Me.r9.UseVisualStyleBackColor = False
        '
        'r6
        '
        resources.ApplyResources(Me.r6, "r6")
        Me.r6.BackColor = System.Drawing.Color.Red
        Me.r6.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r6.ForeColor = System.Drawing.Color.White
        Me.r6.Name = "r6"
        Me.ToolTip1.SetToolTip(Me.r6, resources.GetString("r6.ToolTip"))
        Me.r6.UseVisualStyleBackColor = False
        '
        'r3
        '
        resources.ApplyResources(Me.r3, "r3")
        Me.r3.BackColor = System.Drawing.Color.Red
        Me.r3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.r3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.r3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.r3.ForeColor = System.Drawing.Color.White
        Me.r3.Name = "r3"
        Me.ToolTip1.SetToolTip(Me.r3, resources.GetString("r3.ToolTip"))
        Me.r3.UseVisualStyleBackColor = False
        '
        'tutarPanel
        '
        resources.ApplyResources(Me.tutarPanel, "tutarPanel")
        Me.anaPanel.SetColumnSpan(Me.tutarPanel, 4)
        Me.tutarPanel.Controls.Add(Me.paraUstuText, 1, 2)
        Me.tutarPanel.Controls.Add(Me.toplamButon, 0, 0)
        Me.tutarPanel.Controls.Add(Me.tahilButon, 0, 1)
        Me.tutarPanel.Controls.Add(Me.paraUsutuButon, 0, 2)
        Me.tutarPanel.Controls.Add(Me.toplam, 1, 0)
        Me.tutarPanel.Controls.Add(Me.tahsilatPanel, 1, 1)
        Me.tutarPanel.Name = "tutarPanel"
        Me.anaPanel.SetRowSpan(Me.tutarPanel, 2)
        Me.ToolTip1.SetToolTip(Me.tutarPanel, resources.GetString("tutarPanel.ToolTip"))
        '
        'paraUstuText
        '
        resources.ApplyResources(Me.paraUstuText, "paraUstuText")
        Me.paraUstuText.BackColor = System.Drawing.Color.White
        Me.paraUstuText.Name = "paraUstuText"
        Me.ToolTip1.SetToolTip(Me.paraUstuText, resources.GetString("paraUstuText.ToolTip"))
        '
        'toplamButon
        '
        resources.ApplyResources(Me.toplamButon, "toplamButon")
        Me.toplamButon.BackColor = System.Drawing.Color.Black
        Me.toplamButon.ForeColor = System.Drawing.Color.White
        Me.toplamButon.Name = "toplamButon"
        Me.ToolTip1.SetToolTip(Me.toplamButon, resources.GetString("toplamButon.ToolTip"))
        Me.toplamButon.UseVisualStyleBackColor = False
        '
        'tahilButon
        '
        resources.ApplyResources(Me.tahilButon, "tahilButon")
        Me.tahilButon.BackColor = System.Drawing.Color.Black
        Me.tahilButon.ForeColor = System.Drawing.Color.White
        Me.tahilButon.Name = "tahilButon"
        Me.ToolTip1.SetToolTip(Me.tahilButon, resources.GetString("tahilButon.ToolTip"))
        Me.tahilButon.UseVisualStyleBackColor = False
        '
        'paraUsutuButon
        '
        resources.ApplyResources(Me.paraUsutuButon, "paraUsutuButon")
        Me.paraUsutuButon.BackColor = System.Drawing.Color.Black
        Me.paraUsutuButon.ForeColor = System.Drawing.Color.White
        Me.paraUsutuButon.Name = "paraUsutuButon"
        Me.ToolTip1.SetToolTip(Me.paraUsutuButon, resources.GetString("paraUsutuButon.ToolTip"))
        Me.paraUsutuButon.UseVisualStyleBackColor = False
        '
        'toplam
        '
        resources.ApplyResources(Me.toplam, "toplam")
        Me.toplam.BackColor = System.Drawing.Color.White
        Me.toplam.Name = "toplam"
        Me.ToolTip1.SetToolTip(Me.toplam, resources.GetString("toplam.ToolTip"))
        '
        'tahsilatPanel
        '
        resources.ApplyResources(Me.tahsilatPanel, "tahsilatPanel")
        Me.tahsilatPanel.Controls.Add(Me.panelTahsilat, 1, 0)
        Me.tahsilatPanel.Controls.Add(Me.paraBirimiPAnel, 0, 0)
        Me.tahsilatPanel.Name = "tahsilatPanel"
        Me.ToolTip1.SetToolTip(Me.tahsilatPanel, resources.GetString("tahsilatPanel.ToolTip"))
        '
        'panelTahsilat
        '
        resources.ApplyResources(Me.panelTahsilat, "panelTahsilat")
        Me.panelTahsilat.BackColor = System.Drawing.Color.White
        Me.panelTahsilat.Controls.Add(Me.tahsilText)
        Me.panelTahsilat.Name = "panelTahsilat"
        Me.ToolTip1.SetToolTip(Me.panelTahsilat, resources.GetString("panelTahsilat.ToolTip"))
        '
        'tahsilText
        '
        resources.ApplyResources(Me.tahsilText, "tahsilText")
        Me.tahsilText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tahsilText.Name = "tahsilText"
        Me.ToolTip1.SetToolTip(Me.tahsilText, resources.GetString("tahsilText.ToolTip"))
        '
        'paraBirimiPAnel
        '
        resources.ApplyResources(Me.paraBirimiPAnel, "paraBirimiPAnel")
        Me.paraBirimiPAnel.BackColor = System.Drawing.Color.White
        Me.paraBirimiPAnel.Controls.Add(Me.paraBirimi)
        Me.paraBirimiPAnel.Name = "paraBirimiPAnel"
        Me.ToolTip1.SetToolTip(Me.paraBirimiPAnel, resources.GetString("paraBirimiPAnel.ToolTip"))
        '
        'paraBirimi
        '
        resources.ApplyResources(Me.paraBirimi, "paraBirimi")
        Me.paraBirimi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.paraBirimi.FormattingEnabled = True
        Me.paraBirimi.Items.AddRange(New Object() {resources.GetString("paraBirimi.Items"), resources.GetString("paraBirimi.Items1"), resources.GetString("paraBirimi.Items2")})
        Me.paraBirimi.Name = "paraBirimi"
        Me.ToolTip1.SetToolTip(Me.paraBirimi, resources.GetString("paraBirimi.ToolTip"))
        '
        't
        '
        resources.ApplyResources(Me.t, "t")
        Me.t.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.t.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t.ForeColor = System.Drawing.Color.White
        Me.t.Name = "t"
        Me.t.Tag = "1"
        Me.ToolTip1.SetToolTip(Me.t, resources.GetString("t.ToolTip"))
        Me.t.UseVisualStyleBackColor = False
        '
        'b2
        '
        resources.ApplyResources(Me.b2, "b2")
        Me.b2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.b2.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.b2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.b2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.b2.ForeColor = System.Drawing.Color.White
        Me.b2.Name = "b2"
        Me.b2.Tag = "2"
        Me.ToolTip1.SetToolTip(Me.b2, resources.GetString("b2.ToolTip"))
        Me.b2.UseVisualStyleBackColor = False
        '
        'b3
        '
        resources.ApplyResources(Me.b3, "b3")
        Me.b3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.b3.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.b3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.b3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.b3.ForeColor = System.Drawing.Color.White
        Me.b3.Name = "b3"
        Me.b3.Tag = "3"
        Me.ToolTip1.SetToolTip(Me.b3, resources.GetString("b3.ToolTip"))
        Me.b3.UseVisualStyleBackColor = False
        '
        't9
        '
        resources.ApplyResources(Me.t9, "t9")
        Me.t9.BackColor = System.Drawing.Color.OrangeRed
        Me.t9.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t9.ForeColor = System.Drawing.Color.White
        Me.t9.Name = "t9"
        Me.t9.Tag = "12"
        Me.ToolTip1.SetToolTip(Me.t9, resources.GetString("t9.ToolTip"))
        Me.t9.UseVisualStyleBackColor = False
        '
        'indirim
        '
        resources.ApplyResources(Me.indirim, "indirim")
        Me.indirim.BackColor = System.Drawing.Color.BlueViolet
        Me.indirim.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.indirim.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.indirim.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.indirim.ForeColor = System.Drawing.Color.White
        Me.indirim.Name = "indirim"
        Me.ToolTip1.SetToolTip(Me.indirim, resources.GetString("indirim.ToolTip"))
        Me.indirim.UseVisualStyleBackColor = False
        '
        'fatura
        '
        resources.ApplyResources(Me.fatura, "fatura")
        Me.fatura.BackColor = System.Drawing.Color.BlueViolet
        Me.fatura.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.fatura.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.fatura.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.fatura.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.fatura.ForeColor = System.Drawing.Color.White
        Me.fatura.Name = "fatura"
        Me.ToolTip1.SetToolTip(Me.fatura, resources.GetString("fatura.ToolTip"))
        Me.fatura.UseVisualStyleBackColor = False
        '
        'yaziciFis
        '
        resources.ApplyResources(Me.yaziciFis, "yaziciFis")
        Me.yaziciFis.BackColor = System.Drawing.Color.BlueViolet
        Me.yaziciFis.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.yaziciFis.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.yaziciFis.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.yaziciFis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.yaziciFis.ForeColor = System.Drawing.Color.White
        Me.yaziciFis.Name = "yaziciFis"
        Me.ToolTip1.SetToolTip(Me.yaziciFis, resources.GetString("yaziciFis.ToolTip"))
        Me.yaziciFis.UseVisualStyleBackColor = False
        '
        'fis
        '
        resources.ApplyResources(Me.fis, "fis")
        Me.fis.BackColor = System.Drawing.Color.BlueViolet
        Me.fis.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.fis.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.fis.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.fis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.fis.ForeColor = System.Drawing.Color.White
        Me.fis.Name = "fis"
        Me.ToolTip1.SetToolTip(Me.fis, resources.GetString("fis.ToolTip"))
        Me.fis.UseVisualStyleBackColor = False
        '
        'yuvarlama
        '
        resources.ApplyResources(Me.yuvarlama, "yuvarlama")
        Me.yuvarlama.BackColor = System.Drawing.Color.BlueViolet
        Me.yuvarlama.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.yuvarlama.ForeColor = System.Drawing.Color.White
        Me.yuvarlama.Name = "yuvarlama"
        Me.ToolTip1.SetToolTip(Me.yuvarlama, resources.GetString("yuvarlama.ToolTip"))
        Me.yuvarlama.UseVisualStyleBackColor = False
        '
        't7
        '
        resources.ApplyResources(Me.t7, "t7")
        Me.t7.BackColor = System.Drawing.Color.OrangeRed
        Me.t7.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t7.ForeColor = System.Drawing.Color.White
        Me.t7.Name = "t7"
        Me.t7.Tag = "8"
        Me.ToolTip1.SetToolTip(Me.t7, resources.GetString("t7.ToolTip"))
        Me.t7.UseVisualStyleBackColor = False
        '
        't8
        '
        resources.ApplyResources(Me.t8, "t8")
        Me.t8.BackColor = System.Drawing.Color.OrangeRed
        Me.t8.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.t8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.t8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.t8.ForeColor = System.Drawing.Color.White
        Me.t8.Name = "t8"
        Me.t8.Tag = "11"
        Me.ToolTip1.SetToolTip(Me.t8, resources.GetString("t8.ToolTip"))
        Me.t8.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.White
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'Tahsilat
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.kapat
        Me.ControlBox = False
        Me.Controls.Add(Me.anaPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Tahsilat"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.anaPanel.ResumeLayout(False)
        Me.tutarPanel.ResumeLayout(False)
        Me.tutarPanel.PerformLayout()
        Me.tahsilatPanel.ResumeLayout(False)
        Me.panelTahsilat.ResumeLayout(False)
        Me.panelTahsilat.PerformLayout()
        Me.paraBirimiPAnel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anaPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents yazici As System.Windows.Forms.Button
    Friend WithEvents p1 As System.Windows.Forms.Button
    Friend WithEvents p2 As System.Windows.Forms.Button
    Friend WithEvents p3 As System.Windows.Forms.Button
    Friend WithEvents p4 As System.Windows.Forms.Button
    Friend WithEvents p5 As System.Windows.Forms.Button
    Friend WithEvents p6 As System.Windows.Forms.Button
    Friend WithEvents p7 As System.Windows.Forms.Button
    Friend WithEvents tp As System.Windows.Forms.Button
    Friend WithEvents t1 As System.Windows.Forms.Button
    Friend WithEvents t2 As System.Windows.Forms.Button
    Friend WithEvents t3 As System.Windows.Forms.Button
    Friend WithEvents t4 As System.Windows.Forms.Button
    Friend WithEvents t5 As System.Windows.Forms.Button
    Friend WithEvents t6 As System.Windows.Forms.Button
    Friend WithEvents t7 As System.Windows.Forms.Button
    Friend WithEvents kapat As System.Windows.Forms.Button
    Friend WithEvents r0 As System.Windows.Forms.Button
    Friend WithEvents r7 As System.Windows.Forms.Button
    Friend WithEvents r4 As System.Windows.Forms.Button
    Friend WithEvents r1 As System.Windows.Forms.Button
    Friend WithEvents rn As System.Windows.Forms.Button
    Friend WithEvents r8 As System.Windows.Forms.Button
    Friend WithEvents r5 As System.Windows.Forms.Button
    Friend WithEvents r2 As System.Windows.Forms.Button
    Friend WithEvents c As System.Windows.Forms.Button
    Friend WithEvents r9 As System.Windows.Forms.Button
    Friend WithEvents r6 As System.Windows.Forms.Button
    Friend WithEvents r3 As System.Windows.Forms.Button
    Friend WithEvents tutarPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents toplamButon As System.Windows.Forms.Button
    Friend WithEvents tahilButon As System.Windows.Forms.Button
    Friend WithEvents paraUsutuButon As System.Windows.Forms.Button
    Friend WithEvents t As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents t9 As System.Windows.Forms.Button
    Friend WithEvents t8 As System.Windows.Forms.Button
    Friend WithEvents indirim As System.Windows.Forms.Button
    Friend WithEvents fatura As System.Windows.Forms.Button
    Friend WithEvents yaziciFis As System.Windows.Forms.Button
    Friend WithEvents fis As System.Windows.Forms.Button
    Friend WithEvents yuvarlama As System.Windows.Forms.Button
    Friend WithEvents indirilen As System.Windows.Forms.Button
    Friend WithEvents paraUstuText As System.Windows.Forms.Label
    Friend WithEvents toplam As System.Windows.Forms.Label
    Friend WithEvents tahsilatPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelTahsilat As System.Windows.Forms.Panel
    Friend WithEvents paraBirimiPAnel As System.Windows.Forms.Panel
    Friend WithEvents paraBirimi As System.Windows.Forms.ComboBox
    Friend WithEvents tahsilText As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
