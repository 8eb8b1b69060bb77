<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.cmod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.x = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.y = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.box = New System.Windows.Forms.RichTextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.opf = New System.Windows.Forms.CheckBox()
        Me.tpf = New System.Windows.Forms.CheckBox()
        Me.trpf = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cmod
        '
        Me.cmod.Location = New System.Drawing.Point(59, 11)
        Me.cmod.Name = "cmod"
        Me.cmod.Size = New System.Drawing.Size(58, 20)
        Me.cmod.TabIndex = 0
        Me.cmod.Text = "700"
        Me.cmod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "C-Mod:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(145, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "X-Mods:"
        '
        'x
        '
        Me.x.Location = New System.Drawing.Point(197, 11)
        Me.x.Name = "x"
        Me.x.Size = New System.Drawing.Size(38, 20)
        Me.x.TabIndex = 3
        Me.x.Text = "1"
        Me.x.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(241, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "To"
        '
        'y
        '
        Me.y.Location = New System.Drawing.Point(267, 11)
        Me.y.Name = "y"
        Me.y.Size = New System.Drawing.Size(38, 20)
        Me.y.TabIndex = 5
        Me.y.Text = "8"
        Me.y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(314, 502)
        Me.ShapeContainer1.TabIndex = 6
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -3
        Me.LineShape1.X2 = 322
        Me.LineShape1.Y1 = 68
        Me.LineShape1.Y2 = 68
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 163)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 27)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Metrics.ini Values"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'box
        '
        Me.box.Location = New System.Drawing.Point(3, 196)
        Me.box.Name = "box"
        Me.box.Size = New System.Drawing.Size(304, 294)
        Me.box.TabIndex = 8
        Me.box.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(197, 163)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 27)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Language Values"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'opf
        '
        Me.opf.AutoSize = True
        Me.opf.Checked = True
        Me.opf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opf.Location = New System.Drawing.Point(160, 41)
        Me.opf.Name = "opf"
        Me.opf.Size = New System.Drawing.Size(46, 17)
        Me.opf.TabIndex = 10
        Me.opf.Text = "x1.5"
        Me.opf.UseVisualStyleBackColor = True
        '
        'tpf
        '
        Me.tpf.AutoSize = True
        Me.tpf.Location = New System.Drawing.Point(209, 41)
        Me.tpf.Name = "tpf"
        Me.tpf.Size = New System.Drawing.Size(46, 17)
        Me.tpf.TabIndex = 11
        Me.tpf.Text = "x2.5"
        Me.tpf.UseVisualStyleBackColor = True
        '
        'trpf
        '
        Me.trpf.AutoSize = True
        Me.trpf.Location = New System.Drawing.Point(261, 41)
        Me.trpf.Name = "trpf"
        Me.trpf.Size = New System.Drawing.Size(46, 17)
        Me.trpf.TabIndex = 12
        Me.trpf.Text = "x3.5"
        Me.trpf.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = "Use Offset"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 502)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.trpf)
        Me.Controls.Add(Me.tpf)
        Me.Controls.Add(Me.opf)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.box)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.y)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.x)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmod)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form2"
        Me.Text = "Speedmod Generator - By LanreVel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents x As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents y As System.Windows.Forms.TextBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents box As System.Windows.Forms.RichTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents opf As System.Windows.Forms.CheckBox
    Friend WithEvents tpf As System.Windows.Forms.CheckBox
    Friend WithEvents trpf As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
