<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Create_Crack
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
        Me.Crack1_Label = New System.Windows.Forms.Label()
        Me.Crack1_TextBox = New System.Windows.Forms.TextBox()
        Me.Crack2_Label = New System.Windows.Forms.Label()
        Me.Crack2_TextBox = New System.Windows.Forms.TextBox()
        Me.Crack3_Label = New System.Windows.Forms.Label()
        Me.Crack3_TextBox = New System.Windows.Forms.TextBox()
        Me.Crack4_Label = New System.Windows.Forms.Label()
        Me.Crack4_TextBox = New System.Windows.Forms.TextBox()
        Me.Crack5_Label = New System.Windows.Forms.Label()
        Me.Crack5_TextBox = New System.Windows.Forms.TextBox()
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
        Me.GroupBox1.Text = "Set the number of cracks"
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
        Me.NumericUpDown1.Maximum = 5
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(58, 21)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Crack1_Label)
        Me.GroupBox2.Controls.Add(Me.Crack1_TextBox)
        Me.GroupBox2.Controls.Add(Me.Crack2_Label)
        Me.GroupBox2.Controls.Add(Me.Crack2_TextBox)
        Me.GroupBox2.Controls.Add(Me.Crack3_Label)
        Me.GroupBox2.Controls.Add(Me.Crack3_TextBox)
        Me.GroupBox2.Controls.Add(Me.Crack4_Label)
        Me.GroupBox2.Controls.Add(Me.Crack4_TextBox)
        Me.GroupBox2.Controls.Add(Me.Crack5_Label)
        Me.GroupBox2.Controls.Add(Me.Crack5_TextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 170)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set the points of cracks (x1,y1,x2,y2,... up to 6 points)"
        '
        'Crack1_Label
        '
        Me.Crack1_Label.AutoSize = True
        Me.Crack1_Label.Location = New System.Drawing.Point(22, 30)
        Me.Crack1_Label.Name = "Crack1_Label"
        Me.Crack1_Label.Size = New System.Drawing.Size(60, 12)
        Me.Crack1_Label.TabIndex = 4
        Me.Crack1_Label.Text = "Crack 1"
        '
        'Crack1_TextBox
        '
        Me.Crack1_TextBox.Location = New System.Drawing.Point(100, 26)
        Me.Crack1_TextBox.Name = "Crack1_TextBox"
        Me.Crack1_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Crack1_TextBox.TabIndex = 5
        Me.Crack1_TextBox.Text = ""
        '
        'Crack2_Label
        '
        Me.Crack2_Label.AutoSize = True
        Me.Crack2_Label.Location = New System.Drawing.Point(22, 56)
        Me.Crack2_Label.Name = "Crack2_Label"
        Me.Crack2_Label.Size = New System.Drawing.Size(60, 12)
        Me.Crack2_Label.TabIndex = 6
        Me.Crack2_Label.Text = "Crack 2"
        '
        'Crack2_TextBox
        '
        Me.Crack2_TextBox.Location = New System.Drawing.Point(100, 52)
        Me.Crack2_TextBox.Name = "Crack2_TextBox"
        Me.Crack2_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Crack2_TextBox.TabIndex = 7
        Me.Crack2_TextBox.Text = ""
        '
        'Crack3_Label
        '
        Me.Crack3_Label.AutoSize = True
        Me.Crack3_Label.Location = New System.Drawing.Point(22, 82)
        Me.Crack3_Label.Name = "Crack3_Label"
        Me.Crack3_Label.Size = New System.Drawing.Size(60, 12)
        Me.Crack3_Label.TabIndex = 8
        Me.Crack3_Label.Text = "Crack 3"
        '
        'Crack3_TextBox
        '
        Me.Crack3_TextBox.Location = New System.Drawing.Point(100, 78)
        Me.Crack3_TextBox.Name = "Crack3_TextBox"
        Me.Crack3_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Crack3_TextBox.TabIndex = 9
        Me.Crack3_TextBox.Text = ""
        '
        'Crack4_Label
        '
        Me.Crack4_Label.AutoSize = True
        Me.Crack4_Label.Location = New System.Drawing.Point(22, 108)
        Me.Crack4_Label.Name = "Crack4_Label"
        Me.Crack4_Label.Size = New System.Drawing.Size(60, 12)
        Me.Crack4_Label.TabIndex = 10
        Me.Crack4_Label.Text = "Crack 4"
        '
        'Crack4_TextBox
        '
        Me.Crack4_TextBox.Location = New System.Drawing.Point(100, 104)
        Me.Crack4_TextBox.Name = "Crack4_TextBox"
        Me.Crack4_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Crack4_TextBox.TabIndex = 11
        Me.Crack4_TextBox.Text = ""
        '
        'Crack5_Label
        '
        Me.Crack5_Label.AutoSize = True
        Me.Crack5_Label.Location = New System.Drawing.Point(22, 134)
        Me.Crack5_Label.Name = "Crack5_Label"
        Me.Crack5_Label.Size = New System.Drawing.Size(60, 12)
        Me.Crack5_Label.TabIndex = 12
        Me.Crack5_Label.Text = "Crack 5"
        '
        'Crack5_TextBox
        '
        Me.Crack5_TextBox.Location = New System.Drawing.Point(100, 130)
        Me.Crack5_TextBox.Name = "Crack5_TextBox"
        Me.Crack5_TextBox.Size = New System.Drawing.Size(280, 21)
        Me.Crack5_TextBox.TabIndex = 13
        Me.Crack5_TextBox.Text = ""
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(40, 285)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(300, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Create_Crack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 333)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "Create_Crack"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create crack"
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
    Friend WithEvents Crack1_Label As System.Windows.Forms.Label
    Friend WithEvents Crack1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Crack2_Label As System.Windows.Forms.Label
    Friend WithEvents Crack2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Crack3_Label As System.Windows.Forms.Label
    Friend WithEvents Crack3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Crack4_Label As System.Windows.Forms.Label
    Friend WithEvents Crack4_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Crack5_Label As System.Windows.Forms.Label
    Friend WithEvents Crack5_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
