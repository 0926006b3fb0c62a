<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Create_Void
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
        Me.Void1_Label = New System.Windows.Forms.Label()
        Me.Void1_TextBox = New System.Windows.Forms.TextBox()
        Me.Void2_Label = New System.Windows.Forms.Label()
        Me.Void2_TextBox = New System.Windows.Forms.TextBox()
        Me.Void3_Label = New System.Windows.Forms.Label()
        Me.Void3_TextBox = New System.Windows.Forms.TextBox()
        Me.Void4_Label = New System.Windows.Forms.Label()
        Me.Void4_TextBox = New System.Windows.Forms.TextBox()
        Me.Void5_Label = New System.Windows.Forms.Label()
        Me.Void5_TextBox = New System.Windows.Forms.TextBox()
        Me.Void6_Label = New System.Windows.Forms.Label()
        Me.Void6_TextBox = New System.Windows.Forms.TextBox()
        Me.Void7_Label = New System.Windows.Forms.Label()
        Me.Void7_TextBox = New System.Windows.Forms.TextBox()
        Me.Void8_Label = New System.Windows.Forms.Label()
        Me.Void8_TextBox = New System.Windows.Forms.TextBox()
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
        Me.GroupBox1.Text = "Set the number of circular voids"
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
        Me.GroupBox2.Controls.Add(Me.Void1_Label)
        Me.GroupBox2.Controls.Add(Me.Void1_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void2_Label)
        Me.GroupBox2.Controls.Add(Me.Void2_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void3_Label)
        Me.GroupBox2.Controls.Add(Me.Void3_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void4_Label)
        Me.GroupBox2.Controls.Add(Me.Void4_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void5_Label)
        Me.GroupBox2.Controls.Add(Me.Void5_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void6_Label)
        Me.GroupBox2.Controls.Add(Me.Void6_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void7_Label)
        Me.GroupBox2.Controls.Add(Me.Void7_TextBox)
        Me.GroupBox2.Controls.Add(Me.Void8_Label)
        Me.GroupBox2.Controls.Add(Me.Void8_TextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 248)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set the voids (x,y,radius)"
        '
        'Void1_Label
        '
        Me.Void1_Label.AutoSize = True
        Me.Void1_Label.Location = New System.Drawing.Point(22, 30)
        Me.Void1_Label.Name = "Void1_Label"
        Me.Void1_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void1_Label.TabIndex = 4
        Me.Void1_Label.Text = "Void 1"
        '
        'Void1_TextBox
        '
        Me.Void1_TextBox.Location = New System.Drawing.Point(100, 26)
        Me.Void1_TextBox.Name = "Void1_TextBox"
        Me.Void1_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void1_TextBox.TabIndex = 5
        Me.Void1_TextBox.Text = ""
        '
        'Void2_Label
        '
        Me.Void2_Label.AutoSize = True
        Me.Void2_Label.Location = New System.Drawing.Point(22, 56)
        Me.Void2_Label.Name = "Void2_Label"
        Me.Void2_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void2_Label.TabIndex = 6
        Me.Void2_Label.Text = "Void 2"
        '
        'Void2_TextBox
        '
        Me.Void2_TextBox.Location = New System.Drawing.Point(100, 52)
        Me.Void2_TextBox.Name = "Void2_TextBox"
        Me.Void2_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void2_TextBox.TabIndex = 7
        Me.Void2_TextBox.Text = ""
        '
        'Void3_Label
        '
        Me.Void3_Label.AutoSize = True
        Me.Void3_Label.Location = New System.Drawing.Point(22, 82)
        Me.Void3_Label.Name = "Void3_Label"
        Me.Void3_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void3_Label.TabIndex = 8
        Me.Void3_Label.Text = "Void 3"
        '
        'Void3_TextBox
        '
        Me.Void3_TextBox.Location = New System.Drawing.Point(100, 78)
        Me.Void3_TextBox.Name = "Void3_TextBox"
        Me.Void3_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void3_TextBox.TabIndex = 9
        Me.Void3_TextBox.Text = ""
        '
        'Void4_Label
        '
        Me.Void4_Label.AutoSize = True
        Me.Void4_Label.Location = New System.Drawing.Point(22, 108)
        Me.Void4_Label.Name = "Void4_Label"
        Me.Void4_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void4_Label.TabIndex = 10
        Me.Void4_Label.Text = "Void 4"
        '
        'Void4_TextBox
        '
        Me.Void4_TextBox.Location = New System.Drawing.Point(100, 104)
        Me.Void4_TextBox.Name = "Void4_TextBox"
        Me.Void4_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void4_TextBox.TabIndex = 11
        Me.Void4_TextBox.Text = ""
        '
        'Void5_Label
        '
        Me.Void5_Label.AutoSize = True
        Me.Void5_Label.Location = New System.Drawing.Point(22, 134)
        Me.Void5_Label.Name = "Void5_Label"
        Me.Void5_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void5_Label.TabIndex = 12
        Me.Void5_Label.Text = "Void 5"
        '
        'Void5_TextBox
        '
        Me.Void5_TextBox.Location = New System.Drawing.Point(100, 130)
        Me.Void5_TextBox.Name = "Void5_TextBox"
        Me.Void5_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void5_TextBox.TabIndex = 13
        Me.Void5_TextBox.Text = ""
        '
        'Void6_Label
        '
        Me.Void6_Label.AutoSize = True
        Me.Void6_Label.Location = New System.Drawing.Point(22, 160)
        Me.Void6_Label.Name = "Void6_Label"
        Me.Void6_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void6_Label.TabIndex = 14
        Me.Void6_Label.Text = "Void 6"
        '
        'Void6_TextBox
        '
        Me.Void6_TextBox.Location = New System.Drawing.Point(100, 156)
        Me.Void6_TextBox.Name = "Void6_TextBox"
        Me.Void6_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void6_TextBox.TabIndex = 15
        Me.Void6_TextBox.Text = ""
        '
        'Void7_Label
        '
        Me.Void7_Label.AutoSize = True
        Me.Void7_Label.Location = New System.Drawing.Point(22, 186)
        Me.Void7_Label.Name = "Void7_Label"
        Me.Void7_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void7_Label.TabIndex = 16
        Me.Void7_Label.Text = "Void 7"
        '
        'Void7_TextBox
        '
        Me.Void7_TextBox.Location = New System.Drawing.Point(100, 182)
        Me.Void7_TextBox.Name = "Void7_TextBox"
        Me.Void7_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void7_TextBox.TabIndex = 17
        Me.Void7_TextBox.Text = ""
        '
        'Void8_Label
        '
        Me.Void8_Label.AutoSize = True
        Me.Void8_Label.Location = New System.Drawing.Point(22, 212)
        Me.Void8_Label.Name = "Void8_Label"
        Me.Void8_Label.Size = New System.Drawing.Size(60, 12)
        Me.Void8_Label.TabIndex = 18
        Me.Void8_Label.Text = "Void 8"
        '
        'Void8_TextBox
        '
        Me.Void8_TextBox.Location = New System.Drawing.Point(100, 208)
        Me.Void8_TextBox.Name = "Void8_TextBox"
        Me.Void8_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Void8_TextBox.TabIndex = 19
        Me.Void8_TextBox.Text = ""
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
        'Create_Void
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 411)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "Create_Void"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create void"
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
    Friend WithEvents Void1_Label As System.Windows.Forms.Label
    Friend WithEvents Void1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void2_Label As System.Windows.Forms.Label
    Friend WithEvents Void2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void3_Label As System.Windows.Forms.Label
    Friend WithEvents Void3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void4_Label As System.Windows.Forms.Label
    Friend WithEvents Void4_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void5_Label As System.Windows.Forms.Label
    Friend WithEvents Void5_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void6_Label As System.Windows.Forms.Label
    Friend WithEvents Void6_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void7_Label As System.Windows.Forms.Label
    Friend WithEvents Void7_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Void8_Label As System.Windows.Forms.Label
    Friend WithEvents Void8_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
