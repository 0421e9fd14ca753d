<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fiyatSecimiFRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fiyatSecimiFRM))
        Me.anapanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ugrp = New System.Windows.Forms.TableLayoutPanel()
        Me.fiyatsecimi = New System.Windows.Forms.Label()
        Me.anapanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'anapanel
        '
        Me.anapanel.ColumnCount = 1
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.anapanel.Controls.Add(Me.ugrp, 0, 1)
        Me.anapanel.Controls.Add(Me.fiyatsecimi, 0, 0)
        Me.anapanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.anapanel.Location = New System.Drawing.Point(0, 0)
        Me.anapanel.Margin = New System.Windows.Forms.Padding(0)
        Me.anapanel.Name = "anapanel"
        Me.anapanel.RowCount = 2
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.anapanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.anapanel.Size = New System.Drawing.Size(400, 436)
        Me.anapanel.TabIndex = 0
        '
        'ugrp
        '
        Me.ugrp.ColumnCount = 1
        Me.ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ugrp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.ugrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ugrp.Location = New System.Drawing.Point(0, 40)
        Me.ugrp.Margin = New System.Windows.Forms.Padding(0)
        Me.ugrp.Name = "ugrp"
        Me.ugrp.RowCount = 1
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ugrp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 396.0!))
        Me.ugrp.Size = New System.Drawing.Size(400, 396)
        Me.ugrp.TabIndex = 0
        '
        'fiyatsecimi
        '
        Me.fiyatsecimi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fiyatsecimi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.fiyatsecimi.Image = CType(resources.GetObject("fiyatsecimi.Image"), System.Drawing.Image)
        Me.fiyatsecimi.Location = New System.Drawing.Point(0, 0)
        Me.fiyatsecimi.Margin = New System.Windows.Forms.Padding(0)
        Me.fiyatsecimi.Name = "fiyatsecimi"
        Me.fiyatsecimi.Size = New System.Drawing.Size(400, 40)
        Me.fiyatsecimi.TabIndex = 1
        Me.fiyatsecimi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fiyatSecimiFRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 436)
        Me.Controls.Add(Me.anapanel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fiyatSecimiFRM"
        Me.Opacity = 0.95R
        Me.Text = "fiyatSecimi"
        Me.anapanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents anapanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ugrp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fiyatsecimi As System.Windows.Forms.Label
End Class
