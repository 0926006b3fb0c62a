<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Material_parameters_setting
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
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox4 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox5 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox6 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Mat1_TextBox7 = New System.Windows.Forms.TextBox()
        Me.Mat2_TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox1)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox2)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox3)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox4)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox5)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox6)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Mat1_TextBox7)
        Me.GroupBox1.Controls.Add(Me.Mat2_TextBox7)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 250)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Material parameters"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Material 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(290, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Material 2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "E"
        '
        'Mat1_TextBox1
        '
        Me.Mat1_TextBox1.Location = New System.Drawing.Point(150, 40)
        Me.Mat1_TextBox1.Name = "Mat1_TextBox1"
        Me.Mat1_TextBox1.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox1.TabIndex = 4
        Me.Mat1_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox1
        '
        Me.Mat2_TextBox1.Location = New System.Drawing.Point(270, 40)
        Me.Mat2_TextBox1.Name = "Mat2_TextBox1"
        Me.Mat2_TextBox1.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox1.TabIndex = 5
        Me.Mat2_TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Poisson's ratio"
        '
        'Mat1_TextBox2
        '
        Me.Mat1_TextBox2.Location = New System.Drawing.Point(150, 68)
        Me.Mat1_TextBox2.Name = "Mat1_TextBox2"
        Me.Mat1_TextBox2.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox2.TabIndex = 7
        Me.Mat1_TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox2
        '
        Me.Mat2_TextBox2.Location = New System.Drawing.Point(270, 68)
        Me.Mat2_TextBox2.Name = "Mat2_TextBox2"
        Me.Mat2_TextBox2.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox2.TabIndex = 8
        Me.Mat2_TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Density"
        '
        'Mat1_TextBox3
        '
        Me.Mat1_TextBox3.Location = New System.Drawing.Point(150, 96)
        Me.Mat1_TextBox3.Name = "Mat1_TextBox3"
        Me.Mat1_TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox3.TabIndex = 10
        Me.Mat1_TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox3
        '
        Me.Mat2_TextBox3.Location = New System.Drawing.Point(270, 96)
        Me.Mat2_TextBox3.Name = "Mat2_TextBox3"
        Me.Mat2_TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox3.TabIndex = 11
        Me.Mat2_TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Thickness"
        '
        'Mat1_TextBox4
        '
        Me.Mat1_TextBox4.Location = New System.Drawing.Point(150, 124)
        Me.Mat1_TextBox4.Name = "Mat1_TextBox4"
        Me.Mat1_TextBox4.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox4.TabIndex = 13
        Me.Mat1_TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox4
        '
        Me.Mat2_TextBox4.Location = New System.Drawing.Point(270, 124)
        Me.Mat2_TextBox4.Name = "Mat2_TextBox4"
        Me.Mat2_TextBox4.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox4.TabIndex = 14
        Me.Mat2_TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Tensile strength St"
        '
        'Mat1_TextBox5
        '
        Me.Mat1_TextBox5.Location = New System.Drawing.Point(150, 152)
        Me.Mat1_TextBox5.Name = "Mat1_TextBox5"
        Me.Mat1_TextBox5.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox5.TabIndex = 16
        Me.Mat1_TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox5
        '
        Me.Mat2_TextBox5.Location = New System.Drawing.Point(270, 152)
        Me.Mat2_TextBox5.Name = "Mat2_TextBox5"
        Me.Mat2_TextBox5.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox5.TabIndex = 17
        Me.Mat2_TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 12)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "KIc"
        '
        'Mat1_TextBox6
        '
        Me.Mat1_TextBox6.Location = New System.Drawing.Point(150, 180)
        Me.Mat1_TextBox6.Name = "Mat1_TextBox6"
        Me.Mat1_TextBox6.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox6.TabIndex = 19
        Me.Mat1_TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox6
        '
        Me.Mat2_TextBox6.Location = New System.Drawing.Point(270, 180)
        Me.Mat2_TextBox6.Name = "Mat2_TextBox6"
        Me.Mat2_TextBox6.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox6.TabIndex = 20
        Me.Mat2_TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 12)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Sc"
        '
        'Mat1_TextBox7
        '
        Me.Mat1_TextBox7.Location = New System.Drawing.Point(150, 208)
        Me.Mat1_TextBox7.Name = "Mat1_TextBox7"
        Me.Mat1_TextBox7.Size = New System.Drawing.Size(100, 21)
        Me.Mat1_TextBox7.TabIndex = 22
        Me.Mat1_TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mat2_TextBox7
        '
        Me.Mat2_TextBox7.Location = New System.Drawing.Point(270, 208)
        Me.Mat2_TextBox7.Name = "Mat2_TextBox7"
        Me.Mat2_TextBox7.Size = New System.Drawing.Size(100, 21)
        Me.Mat2_TextBox7.TabIndex = 23
        Me.Mat2_TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(40, 285)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(300, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Material_parameters_setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 330)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "Material_parameters_setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Material parameters"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Mat1_TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Mat2_TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
