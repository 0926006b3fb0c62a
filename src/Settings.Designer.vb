<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox_Setting_of_Plot = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Plot_Undeformed_Model = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Plot_Crack_Line = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Coor_Axis = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Enriched_node = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Node_Number = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Element_Number = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Plot_Boundary = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Plot_Force = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label_Plot_Setting = New System.Windows.Forms.Label()
        Me.GroupBox_Color_Setting = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Backcolor_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Backcolor_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Backcolor_2 = New System.Windows.Forms.RadioButton()
        Me.Label_Back_Color = New System.Windows.Forms.Label()
        Me.RadioButton_Backcolor_1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox_Common_Setting = New System.Windows.Forms.GroupBox()
        Me.TextBox_Mag_Factor = New System.Windows.Forms.TextBox()
        Me.Label_Scale = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_ContourColor_4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ContourColor_3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_ContourColor_2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton_ContourColor_1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox_Setting_of_Plot.SuspendLayout()
        Me.GroupBox_Color_Setting.SuspendLayout()
        Me.GroupBox_Common_Setting.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(329, 396)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(71, 396)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 28)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox_Setting_of_Plot
        '
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Plot_Undeformed_Model)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Plot_Crack_Line)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Coor_Axis)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Enriched_node)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Node_Number)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Element_Number)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Plot_Boundary)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.CheckBox_Plot_Force)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.ComboBox1)
        Me.GroupBox_Setting_of_Plot.Controls.Add(Me.Label_Plot_Setting)
        Me.GroupBox_Setting_of_Plot.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox_Setting_of_Plot.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox_Setting_of_Plot.Name = "GroupBox_Setting_of_Plot"
        Me.GroupBox_Setting_of_Plot.Size = New System.Drawing.Size(478, 123)
        Me.GroupBox_Setting_of_Plot.TabIndex = 5
        Me.GroupBox_Setting_of_Plot.TabStop = False
        Me.GroupBox_Setting_of_Plot.Text = "Plot setting"
        '
        'CheckBox_Plot_Undeformed_Model
        '
        Me.CheckBox_Plot_Undeformed_Model.AutoSize = True
        Me.CheckBox_Plot_Undeformed_Model.Checked = True
        Me.CheckBox_Plot_Undeformed_Model.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Plot_Undeformed_Model.Location = New System.Drawing.Point(141, 90)
        Me.CheckBox_Plot_Undeformed_Model.Name = "CheckBox_Plot_Undeformed_Model"
        Me.CheckBox_Plot_Undeformed_Model.Size = New System.Drawing.Size(142, 21)
        Me.CheckBox_Plot_Undeformed_Model.TabIndex = 17
        Me.CheckBox_Plot_Undeformed_Model.Text = "Undeformed model"
        Me.CheckBox_Plot_Undeformed_Model.UseVisualStyleBackColor = True
        '
        'CheckBox_Plot_Crack_Line
        '
        Me.CheckBox_Plot_Crack_Line.AutoSize = True
        Me.CheckBox_Plot_Crack_Line.Checked = True
        Me.CheckBox_Plot_Crack_Line.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Plot_Crack_Line.Location = New System.Drawing.Point(12, 90)
        Me.CheckBox_Plot_Crack_Line.Name = "CheckBox_Plot_Crack_Line"
        Me.CheckBox_Plot_Crack_Line.Size = New System.Drawing.Size(108, 21)
        Me.CheckBox_Plot_Crack_Line.TabIndex = 16
        Me.CheckBox_Plot_Crack_Line.Text = "Plot crack line"
        Me.CheckBox_Plot_Crack_Line.UseVisualStyleBackColor = True
        '
        'CheckBox_Coor_Axis
        '
        Me.CheckBox_Coor_Axis.AutoSize = True
        Me.CheckBox_Coor_Axis.Checked = True
        Me.CheckBox_Coor_Axis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Coor_Axis.Location = New System.Drawing.Point(286, 60)
        Me.CheckBox_Coor_Axis.Name = "CheckBox_Coor_Axis"
        Me.CheckBox_Coor_Axis.Size = New System.Drawing.Size(118, 21)
        Me.CheckBox_Coor_Axis.TabIndex = 15
        Me.CheckBox_Coor_Axis.Text = "Coordinate axis"
        Me.CheckBox_Coor_Axis.UseVisualStyleBackColor = True
        '
        'CheckBox_Enriched_node
        '
        Me.CheckBox_Enriched_node.AutoSize = True
        Me.CheckBox_Enriched_node.Checked = True
        Me.CheckBox_Enriched_node.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Enriched_node.Location = New System.Drawing.Point(286, 30)
        Me.CheckBox_Enriched_node.Name = "CheckBox_Enriched_node"
        Me.CheckBox_Enriched_node.Size = New System.Drawing.Size(111, 21)
        Me.CheckBox_Enriched_node.TabIndex = 14
        Me.CheckBox_Enriched_node.Text = "Enriched node"
        Me.CheckBox_Enriched_node.UseVisualStyleBackColor = True
        '
        'CheckBox_Node_Number
        '
        Me.CheckBox_Node_Number.AutoSize = True
        Me.CheckBox_Node_Number.Checked = True
        Me.CheckBox_Node_Number.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Node_Number.Location = New System.Drawing.Point(141, 60)
        Me.CheckBox_Node_Number.Name = "CheckBox_Node_Number"
        Me.CheckBox_Node_Number.Size = New System.Drawing.Size(109, 21)
        Me.CheckBox_Node_Number.TabIndex = 13
        Me.CheckBox_Node_Number.Text = "Node number"
        Me.CheckBox_Node_Number.UseVisualStyleBackColor = True
        '
        'CheckBox_Element_Number
        '
        Me.CheckBox_Element_Number.AutoSize = True
        Me.CheckBox_Element_Number.Checked = True
        Me.CheckBox_Element_Number.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Element_Number.Location = New System.Drawing.Point(12, 60)
        Me.CheckBox_Element_Number.Name = "CheckBox_Element_Number"
        Me.CheckBox_Element_Number.Size = New System.Drawing.Size(122, 21)
        Me.CheckBox_Element_Number.TabIndex = 12
        Me.CheckBox_Element_Number.Text = "Element number"
        Me.CheckBox_Element_Number.UseVisualStyleBackColor = True
        '
        'CheckBox_Plot_Boundary
        '
        Me.CheckBox_Plot_Boundary.AutoSize = True
        Me.CheckBox_Plot_Boundary.Checked = True
        Me.CheckBox_Plot_Boundary.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Plot_Boundary.Location = New System.Drawing.Point(141, 30)
        Me.CheckBox_Plot_Boundary.Name = "CheckBox_Plot_Boundary"
        Me.CheckBox_Plot_Boundary.Size = New System.Drawing.Size(109, 21)
        Me.CheckBox_Plot_Boundary.TabIndex = 11
        Me.CheckBox_Plot_Boundary.Text = "Plot boundary"
        Me.CheckBox_Plot_Boundary.UseVisualStyleBackColor = True
        '
        'CheckBox_Plot_Force
        '
        Me.CheckBox_Plot_Force.AutoSize = True
        Me.CheckBox_Plot_Force.Checked = True
        Me.CheckBox_Plot_Force.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Plot_Force.Location = New System.Drawing.Point(12, 30)
        Me.CheckBox_Plot_Force.Name = "CheckBox_Plot_Force"
        Me.CheckBox_Plot_Force.Size = New System.Drawing.Size(83, 21)
        Me.CheckBox_Plot_Force.TabIndex = 10
        Me.CheckBox_Plot_Force.Text = "Plot force"
        Me.CheckBox_Plot_Force.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteCustomSource.AddRange(New String() {"Red", "Green", "Blue"})
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Red", "Green", "Blue"})
        Me.ComboBox1.Location = New System.Drawing.Point(138, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(0, 25)
        Me.ComboBox1.TabIndex = 2
        '
        'Label_Plot_Setting
        '
        Me.Label_Plot_Setting.AutoSize = True
        Me.Label_Plot_Setting.Location = New System.Drawing.Point(6, 29)
        Me.Label_Plot_Setting.Name = "Label_Plot_Setting"
        Me.Label_Plot_Setting.Size = New System.Drawing.Size(0, 17)
        Me.Label_Plot_Setting.TabIndex = 0
        '
        'GroupBox_Color_Setting
        '
        Me.GroupBox_Color_Setting.Controls.Add(Me.RadioButton_Backcolor_4)
        Me.GroupBox_Color_Setting.Controls.Add(Me.RadioButton_Backcolor_3)
        Me.GroupBox_Color_Setting.Controls.Add(Me.RadioButton_Backcolor_2)
        Me.GroupBox_Color_Setting.Controls.Add(Me.Label_Back_Color)
        Me.GroupBox_Color_Setting.Controls.Add(Me.RadioButton_Backcolor_1)
        Me.GroupBox_Color_Setting.Location = New System.Drawing.Point(12, 262)
        Me.GroupBox_Color_Setting.Name = "GroupBox_Color_Setting"
        Me.GroupBox_Color_Setting.Size = New System.Drawing.Size(478, 48)
        Me.GroupBox_Color_Setting.TabIndex = 6
        Me.GroupBox_Color_Setting.TabStop = False
        Me.GroupBox_Color_Setting.Text = "Color setting"
        '
        'RadioButton_Backcolor_4
        '
        Me.RadioButton_Backcolor_4.AutoSize = True
        Me.RadioButton_Backcolor_4.Location = New System.Drawing.Point(362, 20)
        Me.RadioButton_Backcolor_4.Name = "RadioButton_Backcolor_4"
        Me.RadioButton_Backcolor_4.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_Backcolor_4.TabIndex = 4
        Me.RadioButton_Backcolor_4.Text = "Blue"
        Me.RadioButton_Backcolor_4.UseVisualStyleBackColor = True
        '
        'RadioButton_Backcolor_3
        '
        Me.RadioButton_Backcolor_3.AutoSize = True
        Me.RadioButton_Backcolor_3.Location = New System.Drawing.Point(292, 20)
        Me.RadioButton_Backcolor_3.Name = "RadioButton_Backcolor_3"
        Me.RadioButton_Backcolor_3.Size = New System.Drawing.Size(47, 16)
        Me.RadioButton_Backcolor_3.TabIndex = 3
        Me.RadioButton_Backcolor_3.Text = "Gray"
        Me.RadioButton_Backcolor_3.UseVisualStyleBackColor = True
        '
        'RadioButton_Backcolor_2
        '
        Me.RadioButton_Backcolor_2.AutoSize = True
        Me.RadioButton_Backcolor_2.Location = New System.Drawing.Point(217, 20)
        Me.RadioButton_Backcolor_2.Name = "RadioButton_Backcolor_2"
        Me.RadioButton_Backcolor_2.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton_Backcolor_2.TabIndex = 2
        Me.RadioButton_Backcolor_2.Text = "Black"
        Me.RadioButton_Backcolor_2.UseVisualStyleBackColor = True
        '
        'Label_Back_Color
        '
        Me.Label_Back_Color.AutoSize = True
        Me.Label_Back_Color.Location = New System.Drawing.Point(10, 22)
        Me.Label_Back_Color.Name = "Label_Back_Color"
        Me.Label_Back_Color.Size = New System.Drawing.Size(101, 12)
        Me.Label_Back_Color.TabIndex = 1
        Me.Label_Back_Color.Text = "Background color"
        '
        'RadioButton_Backcolor_1
        '
        Me.RadioButton_Backcolor_1.AutoSize = True
        Me.RadioButton_Backcolor_1.Location = New System.Drawing.Point(138, 20)
        Me.RadioButton_Backcolor_1.Name = "RadioButton_Backcolor_1"
        Me.RadioButton_Backcolor_1.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton_Backcolor_1.TabIndex = 0
        Me.RadioButton_Backcolor_1.Text = "White"
        Me.RadioButton_Backcolor_1.UseVisualStyleBackColor = True
        '
        'GroupBox_Common_Setting
        '
        Me.GroupBox_Common_Setting.Controls.Add(Me.TextBox_Mag_Factor)
        Me.GroupBox_Common_Setting.Controls.Add(Me.Label_Scale)
        Me.GroupBox_Common_Setting.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox_Common_Setting.Name = "GroupBox_Common_Setting"
        Me.GroupBox_Common_Setting.Size = New System.Drawing.Size(478, 93)
        Me.GroupBox_Common_Setting.TabIndex = 7
        Me.GroupBox_Common_Setting.TabStop = False
        Me.GroupBox_Common_Setting.Text = "Common setting"
        '
        'TextBox_Mag_Factor
        '
        Me.TextBox_Mag_Factor.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_Mag_Factor.Location = New System.Drawing.Point(150, 24)
        Me.TextBox_Mag_Factor.Name = "TextBox_Mag_Factor"
        Me.TextBox_Mag_Factor.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_Mag_Factor.TabIndex = 1
        Me.TextBox_Mag_Factor.Text = "100"
        Me.TextBox_Mag_Factor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Scale
        '
        Me.Label_Scale.AutoSize = True
        Me.Label_Scale.Location = New System.Drawing.Point(10, 27)
        Me.Label_Scale.Name = "Label_Scale"
        Me.Label_Scale.Size = New System.Drawing.Size(125, 12)
        Me.Label_Scale.TabIndex = 0
        Me.Label_Scale.Text = "Magnification factor"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_ContourColor_4)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ContourColor_3)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ContourColor_2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ContourColor_1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 326)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 48)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Color setting"
        '
        'RadioButton_ContourColor_4
        '
        Me.RadioButton_ContourColor_4.AutoSize = True
        Me.RadioButton_ContourColor_4.Location = New System.Drawing.Point(362, 20)
        Me.RadioButton_ContourColor_4.Name = "RadioButton_ContourColor_4"
        Me.RadioButton_ContourColor_4.Size = New System.Drawing.Size(101, 16)
        Me.RadioButton_ContourColor_4.TabIndex = 4
        Me.RadioButton_ContourColor_4.Text = "Red and green"
        Me.RadioButton_ContourColor_4.UseVisualStyleBackColor = True
        '
        'RadioButton_ContourColor_3
        '
        Me.RadioButton_ContourColor_3.AutoSize = True
        Me.RadioButton_ContourColor_3.Location = New System.Drawing.Point(292, 20)
        Me.RadioButton_ContourColor_3.Name = "RadioButton_ContourColor_3"
        Me.RadioButton_ContourColor_3.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton_ContourColor_3.TabIndex = 3
        Me.RadioButton_ContourColor_3.Text = "Red"
        Me.RadioButton_ContourColor_3.UseVisualStyleBackColor = True
        '
        'RadioButton_ContourColor_2
        '
        Me.RadioButton_ContourColor_2.AutoSize = True
        Me.RadioButton_ContourColor_2.Location = New System.Drawing.Point(217, 20)
        Me.RadioButton_ContourColor_2.Name = "RadioButton_ContourColor_2"
        Me.RadioButton_ContourColor_2.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton_ContourColor_2.TabIndex = 2
        Me.RadioButton_ContourColor_2.Text = "Green"
        Me.RadioButton_ContourColor_2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Contour color"
        '
        'RadioButton_ContourColor_1
        '
        Me.RadioButton_ContourColor_1.AutoSize = True
        Me.RadioButton_ContourColor_1.Location = New System.Drawing.Point(138, 20)
        Me.RadioButton_ContourColor_1.Name = "RadioButton_ContourColor_1"
        Me.RadioButton_ContourColor_1.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton_ContourColor_1.TabIndex = 0
        Me.RadioButton_ContourColor_1.Text = "Orange"
        Me.RadioButton_ContourColor_1.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 437)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox_Common_Setting)
        Me.Controls.Add(Me.GroupBox_Color_Setting)
        Me.Controls.Add(Me.GroupBox_Setting_of_Plot)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.GroupBox_Setting_of_Plot.ResumeLayout(False)
        Me.GroupBox_Setting_of_Plot.PerformLayout()
        Me.GroupBox_Color_Setting.ResumeLayout(False)
        Me.GroupBox_Color_Setting.PerformLayout()
        Me.GroupBox_Common_Setting.ResumeLayout(False)
        Me.GroupBox_Common_Setting.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Setting_of_Plot As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Plot_Setting As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Color_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Plot_Force As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Plot_Boundary As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Element_Number As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Common_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Scale As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Node_Number As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_Mag_Factor As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Enriched_node As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Back_Color As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Backcolor_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Backcolor_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Backcolor_3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_Coor_Axis As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Plot_Crack_Line As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton_Backcolor_4 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_Plot_Undeformed_Model As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_ContourColor_4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ContourColor_3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ContourColor_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_ContourColor_1 As System.Windows.Forms.RadioButton
End Class
