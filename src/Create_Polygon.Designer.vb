<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Create_Polygon
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Create_Polygon))
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Vertex10_Label = New System.Windows.Forms.Label
        Me.Vertex10_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex9_Label = New System.Windows.Forms.Label
        Me.Vertex9_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex8_Label = New System.Windows.Forms.Label
        Me.Vertex8_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex7_Label = New System.Windows.Forms.Label
        Me.Vertex7_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex6_Label = New System.Windows.Forms.Label
        Me.Vertex6_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex5_Label = New System.Windows.Forms.Label
        Me.Vertex5_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex4_Label = New System.Windows.Forms.Label
        Me.Vertex4_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex3_Label = New System.Windows.Forms.Label
        Me.Vertex3_TextBox = New System.Windows.Forms.TextBox
        Me.Vertex2_Label = New System.Windows.Forms.Label
        Me.Vertex2_TextBox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Vertex1_Label = New System.Windows.Forms.Label
        Me.Vertex1_TextBox = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(66, 478)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(251, 478)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Apply"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(41, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 86)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Set the number of polygon vertices"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 12)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "ATTENTION - the beta version supports only 4 vertices"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(132, 34)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 20)
        Me.Button4.TabIndex = 4
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(242, 34)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 3
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Vertices number:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(168, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(58, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "4"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Vertex10_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex10_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex9_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex9_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex8_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex8_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex7_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex7_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex6_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex6_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex5_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex5_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex4_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex4_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex3_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex3_TextBox)
        Me.GroupBox2.Controls.Add(Me.Vertex2_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex2_TextBox)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Vertex1_Label)
        Me.GroupBox2.Controls.Add(Me.Vertex1_TextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(41, 127)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 336)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set the coordinates of polygon vertices"
        '
        'Vertex10_Label
        '
        Me.Vertex10_Label.AutoSize = True
        Me.Vertex10_Label.Location = New System.Drawing.Point(22, 263)
        Me.Vertex10_Label.Name = "Vertex10_Label"
        Me.Vertex10_Label.Size = New System.Drawing.Size(149, 12)
        Me.Vertex10_Label.TabIndex = 28
        Me.Vertex10_Label.Text = "Coordinates of vertex 10"
        '
        'Vertex10_TextBox
        '
        Me.Vertex10_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex10_TextBox.Location = New System.Drawing.Point(179, 259)
        Me.Vertex10_TextBox.Name = "Vertex10_TextBox"
        Me.Vertex10_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex10_TextBox.TabIndex = 27
        Me.Vertex10_TextBox.Text = ","
        Me.Vertex10_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex9_Label
        '
        Me.Vertex9_Label.AutoSize = True
        Me.Vertex9_Label.Location = New System.Drawing.Point(22, 237)
        Me.Vertex9_Label.Name = "Vertex9_Label"
        Me.Vertex9_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex9_Label.TabIndex = 26
        Me.Vertex9_Label.Text = "Coordinates of vertex 9"
        '
        'Vertex9_TextBox
        '
        Me.Vertex9_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex9_TextBox.Location = New System.Drawing.Point(179, 233)
        Me.Vertex9_TextBox.Name = "Vertex9_TextBox"
        Me.Vertex9_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex9_TextBox.TabIndex = 25
        Me.Vertex9_TextBox.Text = ","
        Me.Vertex9_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex8_Label
        '
        Me.Vertex8_Label.AutoSize = True
        Me.Vertex8_Label.Location = New System.Drawing.Point(22, 211)
        Me.Vertex8_Label.Name = "Vertex8_Label"
        Me.Vertex8_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex8_Label.TabIndex = 24
        Me.Vertex8_Label.Text = "Coordinates of vertex 8"
        '
        'Vertex8_TextBox
        '
        Me.Vertex8_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex8_TextBox.Location = New System.Drawing.Point(179, 207)
        Me.Vertex8_TextBox.Name = "Vertex8_TextBox"
        Me.Vertex8_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex8_TextBox.TabIndex = 23
        Me.Vertex8_TextBox.Text = ","
        Me.Vertex8_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex7_Label
        '
        Me.Vertex7_Label.AutoSize = True
        Me.Vertex7_Label.Location = New System.Drawing.Point(22, 185)
        Me.Vertex7_Label.Name = "Vertex7_Label"
        Me.Vertex7_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex7_Label.TabIndex = 22
        Me.Vertex7_Label.Text = "Coordinates of vertex 7"
        '
        'Vertex7_TextBox
        '
        Me.Vertex7_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex7_TextBox.Location = New System.Drawing.Point(179, 181)
        Me.Vertex7_TextBox.Name = "Vertex7_TextBox"
        Me.Vertex7_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex7_TextBox.TabIndex = 21
        Me.Vertex7_TextBox.Text = ","
        Me.Vertex7_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex6_Label
        '
        Me.Vertex6_Label.AutoSize = True
        Me.Vertex6_Label.Location = New System.Drawing.Point(22, 159)
        Me.Vertex6_Label.Name = "Vertex6_Label"
        Me.Vertex6_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex6_Label.TabIndex = 20
        Me.Vertex6_Label.Text = "Coordinates of vertex 6"
        '
        'Vertex6_TextBox
        '
        Me.Vertex6_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex6_TextBox.Location = New System.Drawing.Point(179, 155)
        Me.Vertex6_TextBox.Name = "Vertex6_TextBox"
        Me.Vertex6_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex6_TextBox.TabIndex = 19
        Me.Vertex6_TextBox.Text = ","
        Me.Vertex6_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex5_Label
        '
        Me.Vertex5_Label.AutoSize = True
        Me.Vertex5_Label.Location = New System.Drawing.Point(22, 133)
        Me.Vertex5_Label.Name = "Vertex5_Label"
        Me.Vertex5_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex5_Label.TabIndex = 18
        Me.Vertex5_Label.Text = "Coordinates of vertex 5"
        '
        'Vertex5_TextBox
        '
        Me.Vertex5_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex5_TextBox.Location = New System.Drawing.Point(179, 129)
        Me.Vertex5_TextBox.Name = "Vertex5_TextBox"
        Me.Vertex5_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex5_TextBox.TabIndex = 17
        Me.Vertex5_TextBox.Text = ","
        Me.Vertex5_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex4_Label
        '
        Me.Vertex4_Label.AutoSize = True
        Me.Vertex4_Label.Location = New System.Drawing.Point(22, 107)
        Me.Vertex4_Label.Name = "Vertex4_Label"
        Me.Vertex4_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex4_Label.TabIndex = 16
        Me.Vertex4_Label.Text = "Coordinates of vertex 4"
        '
        'Vertex4_TextBox
        '
        Me.Vertex4_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex4_TextBox.Location = New System.Drawing.Point(179, 103)
        Me.Vertex4_TextBox.Name = "Vertex4_TextBox"
        Me.Vertex4_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex4_TextBox.TabIndex = 15
        Me.Vertex4_TextBox.Text = ","
        Me.Vertex4_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex3_Label
        '
        Me.Vertex3_Label.AutoSize = True
        Me.Vertex3_Label.Location = New System.Drawing.Point(22, 81)
        Me.Vertex3_Label.Name = "Vertex3_Label"
        Me.Vertex3_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex3_Label.TabIndex = 14
        Me.Vertex3_Label.Text = "Coordinates of vertex 3"
        '
        'Vertex3_TextBox
        '
        Me.Vertex3_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex3_TextBox.Location = New System.Drawing.Point(179, 77)
        Me.Vertex3_TextBox.Name = "Vertex3_TextBox"
        Me.Vertex3_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex3_TextBox.TabIndex = 13
        Me.Vertex3_TextBox.Text = ","
        Me.Vertex3_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Vertex2_Label
        '
        Me.Vertex2_Label.AutoSize = True
        Me.Vertex2_Label.Location = New System.Drawing.Point(22, 55)
        Me.Vertex2_Label.Name = "Vertex2_Label"
        Me.Vertex2_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex2_Label.TabIndex = 12
        Me.Vertex2_Label.Text = "Coordinates of vertex 2"
        '
        'Vertex2_TextBox
        '
        Me.Vertex2_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex2_TextBox.Location = New System.Drawing.Point(179, 51)
        Me.Vertex2_TextBox.Name = "Vertex2_TextBox"
        Me.Vertex2_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex2_TextBox.TabIndex = 11
        Me.Vertex2_TextBox.Text = ","
        Me.Vertex2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(10, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(329, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "ATTENTION - Input format of coordinate points is: x, y"
        '
        'Vertex1_Label
        '
        Me.Vertex1_Label.AutoSize = True
        Me.Vertex1_Label.Location = New System.Drawing.Point(22, 29)
        Me.Vertex1_Label.Name = "Vertex1_Label"
        Me.Vertex1_Label.Size = New System.Drawing.Size(143, 12)
        Me.Vertex1_Label.TabIndex = 1
        Me.Vertex1_Label.Text = "Coordinates of vertex 1"
        '
        'Vertex1_TextBox
        '
        Me.Vertex1_TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.Vertex1_TextBox.Location = New System.Drawing.Point(179, 25)
        Me.Vertex1_TextBox.Name = "Vertex1_TextBox"
        Me.Vertex1_TextBox.Size = New System.Drawing.Size(107, 21)
        Me.Vertex1_TextBox.TabIndex = 0
        Me.Vertex1_TextBox.Text = ","
        Me.Vertex1_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Create_Polygon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 518)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Create_Polygon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create polygon"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Vertex1_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex1_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Vertex10_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex10_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex9_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex9_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex8_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex8_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex7_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex7_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex6_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex6_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex5_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex5_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex4_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex4_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex3_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex3_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Vertex2_Label As System.Windows.Forms.Label
    Friend WithEvents Vertex2_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
