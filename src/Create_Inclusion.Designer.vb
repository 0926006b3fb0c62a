<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Create_Inclusion
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Inclusion1_Label = New System.Windows.Forms.Label()
        Me.Inclusion1_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion2_Label = New System.Windows.Forms.Label()
        Me.Inclusion2_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion3_Label = New System.Windows.Forms.Label()
        Me.Inclusion3_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion4_Label = New System.Windows.Forms.Label()
        Me.Inclusion4_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion5_Label = New System.Windows.Forms.Label()
        Me.Inclusion5_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion6_Label = New System.Windows.Forms.Label()
        Me.Inclusion6_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion7_Label = New System.Windows.Forms.Label()
        Me.Inclusion7_TextBox = New System.Windows.Forms.TextBox()
        Me.Inclusion8_Label = New System.Windows.Forms.Label()
        Me.Inclusion8_TextBox = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Set the number of circular inclusions"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Number:"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(168, 24)
        Me.NumericUpDown1.Maximum = 8
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(58, 21)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Inclusion1_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion1_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion2_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion2_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion3_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion3_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion4_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion4_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion5_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion5_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion6_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion6_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion7_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion7_TextBox)
        Me.GroupBox2.Controls.Add(Me.Inclusion8_Label)
        Me.GroupBox2.Controls.Add(Me.Inclusion8_TextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 248)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set the inclusions (x,y,radius,material number)"
        '
        'Inclusion1_Label
        '
        Me.Inclusion1_Label.AutoSize = True
        Me.Inclusion1_Label.Location = New System.Drawing.Point(22, 30)
        Me.Inclusion1_Label.Name = "Inclusion1_Label"
        Me.Inclusion1_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion1_Label.TabIndex = 4
        Me.Inclusion1_Label.Text = "Inclusion 1"
        '
        'Inclusion1_TextBox
        '
        Me.Inclusion1_TextBox.Location = New System.Drawing.Point(100, 26)
        Me.Inclusion1_TextBox.Name = "Inclusion1_TextBox"
        Me.Inclusion1_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion1_TextBox.TabIndex = 5
        Me.Inclusion1_TextBox.Text = ""
        '
        'Inclusion2_Label
        '
        Me.Inclusion2_Label.AutoSize = True
        Me.Inclusion2_Label.Location = New System.Drawing.Point(22, 56)
        Me.Inclusion2_Label.Name = "Inclusion2_Label"
        Me.Inclusion2_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion2_Label.TabIndex = 6
        Me.Inclusion2_Label.Text = "Inclusion 2"
        '
        'Inclusion2_TextBox
        '
        Me.Inclusion2_TextBox.Location = New System.Drawing.Point(100, 52)
        Me.Inclusion2_TextBox.Name = "Inclusion2_TextBox"
        Me.Inclusion2_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion2_TextBox.TabIndex = 7
        Me.Inclusion2_TextBox.Text = ""
        '
        'Inclusion3_Label
        '
        Me.Inclusion3_Label.AutoSize = True
        Me.Inclusion3_Label.Location = New System.Drawing.Point(22, 82)
        Me.Inclusion3_Label.Name = "Inclusion3_Label"
        Me.Inclusion3_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion3_Label.TabIndex = 8
        Me.Inclusion3_Label.Text = "Inclusion 3"
        '
        'Inclusion3_TextBox
        '
        Me.Inclusion3_TextBox.Location = New System.Drawing.Point(100, 78)
        Me.Inclusion3_TextBox.Name = "Inclusion3_TextBox"
        Me.Inclusion3_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion3_TextBox.TabIndex = 9
        Me.Inclusion3_TextBox.Text = ""
        '
        'Inclusion4_Label
        '
        Me.Inclusion4_Label.AutoSize = True
        Me.Inclusion4_Label.Location = New System.Drawing.Point(22, 108)
        Me.Inclusion4_Label.Name = "Inclusion4_Label"
        Me.Inclusion4_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion4_Label.TabIndex = 10
        Me.Inclusion4_Label.Text = "Inclusion 4"
        '
        'Inclusion4_TextBox
        '
        Me.Inclusion4_TextBox.Location = New System.Drawing.Point(100, 104)
        Me.Inclusion4_TextBox.Name = "Inclusion4_TextBox"
        Me.Inclusion4_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion4_TextBox.TabIndex = 11
        Me.Inclusion4_TextBox.Text = ""
        '
        'Inclusion5_Label
        '
        Me.Inclusion5_Label.AutoSize = True
        Me.Inclusion5_Label.Location = New System.Drawing.Point(22, 134)
        Me.Inclusion5_Label.Name = "Inclusion5_Label"
        Me.Inclusion5_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion5_Label.TabIndex = 12
        Me.Inclusion5_Label.Text = "Inclusion 5"
        '
        'Inclusion5_TextBox
        '
        Me.Inclusion5_TextBox.Location = New System.Drawing.Point(100, 130)
        Me.Inclusion5_TextBox.Name = "Inclusion5_TextBox"
        Me.Inclusion5_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion5_TextBox.TabIndex = 13
        Me.Inclusion5_TextBox.Text = ""
        '
        'Inclusion6_Label
        '
        Me.Inclusion6_Label.AutoSize = True
        Me.Inclusion6_Label.Location = New System.Drawing.Point(22, 160)
        Me.Inclusion6_Label.Name = "Inclusion6_Label"
        Me.Inclusion6_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion6_Label.TabIndex = 14
        Me.Inclusion6_Label.Text = "Inclusion 6"
        '
        'Inclusion6_TextBox
        '
        Me.Inclusion6_TextBox.Location = New System.Drawing.Point(100, 156)
        Me.Inclusion6_TextBox.Name = "Inclusion6_TextBox"
        Me.Inclusion6_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion6_TextBox.TabIndex = 15
        Me.Inclusion6_TextBox.Text = ""
        '
        'Inclusion7_Label
        '
        Me.Inclusion7_Label.AutoSize = True
        Me.Inclusion7_Label.Location = New System.Drawing.Point(22, 186)
        Me.Inclusion7_Label.Name = "Inclusion7_Label"
        Me.Inclusion7_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion7_Label.TabIndex = 16
        Me.Inclusion7_Label.Text = "Inclusion 7"
        '
        'Inclusion7_TextBox
        '
        Me.Inclusion7_TextBox.Location = New System.Drawing.Point(100, 182)
        Me.Inclusion7_TextBox.Name = "Inclusion7_TextBox"
        Me.Inclusion7_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion7_TextBox.TabIndex = 17
        Me.Inclusion7_TextBox.Text = ""
        '
        'Inclusion8_Label
        '
        Me.Inclusion8_Label.AutoSize = True
        Me.Inclusion8_Label.Location = New System.Drawing.Point(22, 212)
        Me.Inclusion8_Label.Name = "Inclusion8_Label"
        Me.Inclusion8_Label.Size = New System.Drawing.Size(60, 12)
        Me.Inclusion8_Label.TabIndex = 18
        Me.Inclusion8_Label.Text = "Inclusion 8"
        '
        'Inclusion8_TextBox
        '
        Me.Inclusion8_TextBox.Location = New System.Drawing.Point(100, 208)
        Me.Inclusion8_TextBox.Name = "Inclusion8_TextBox"
        Me.Inclusion8_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Inclusion8_TextBox.TabIndex = 19
        Me.Inclusion8_TextBox.Text = ""
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(40, 363)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(300, 363)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Create_Inclusion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 411)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "Create_Inclusion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create inclusion"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Inclusion1_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion2_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion3_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion4_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion4_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion5_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion5_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion6_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion6_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion7_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion7_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Inclusion8_Label As System.Windows.Forms.Label
    Friend WithEvents Inclusion8_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
