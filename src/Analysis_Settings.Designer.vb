<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analysis_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis_Settings))
        Me.GroupBox_Basic_Setting = New System.Windows.Forms.GroupBox()
        Me.TextBox_keywords_file = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox_Basic_Filename = New System.Windows.Forms.TextBox()
        Me.TextBox_Basic_Word_Directory = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_Basic_Num_of_Steps = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_Basic_LSS = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox_Analysys_type = New System.Windows.Forms.ComboBox()
        Me.RadioButton_Dimension3 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton_Dimension1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Dimension2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Contact = New System.Windows.Forms.CheckBox()
        Me.TextBox_Propagation_factor = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_CFCP = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox_SIFs = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox_Basic_Setting.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Basic_Setting
        '
        Me.GroupBox_Basic_Setting.Controls.Add(Me.TextBox_keywords_file)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label7)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Button3)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.TextBox_Basic_Filename)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.TextBox_Basic_Word_Directory)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label6)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label5)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.TextBox_Basic_Num_of_Steps)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label4)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.ComboBox_Basic_LSS)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label3)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.ComboBox_Analysys_type)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.RadioButton_Dimension3)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label2)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.RadioButton_Dimension1)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.RadioButton_Dimension2)
        Me.GroupBox_Basic_Setting.Controls.Add(Me.Label1)
        Me.GroupBox_Basic_Setting.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox_Basic_Setting.Name = "GroupBox_Basic_Setting"
        Me.GroupBox_Basic_Setting.Size = New System.Drawing.Size(510, 187)
        Me.GroupBox_Basic_Setting.TabIndex = 0
        Me.GroupBox_Basic_Setting.TabStop = False
        Me.GroupBox_Basic_Setting.Text = "Basic Settings"
        '
        'TextBox_keywords_file
        '
        Me.TextBox_keywords_file.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_keywords_file.Location = New System.Drawing.Point(187, 17)
        Me.TextBox_keywords_file.Name = "TextBox_keywords_file"
        Me.TextBox_keywords_file.Size = New System.Drawing.Size(317, 21)
        Me.TextBox_keywords_file.TabIndex = 18
        Me.TextBox_keywords_file.Text = "example.kpp"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Keywords file name (*.kpp)"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(159, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(22, 22)
        Me.Button3.TabIndex = 16
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox_Basic_Filename
        '
        Me.TextBox_Basic_Filename.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_Basic_Filename.Location = New System.Drawing.Point(187, 65)
        Me.TextBox_Basic_Filename.Name = "TextBox_Basic_Filename"
        Me.TextBox_Basic_Filename.Size = New System.Drawing.Size(317, 21)
        Me.TextBox_Basic_Filename.TabIndex = 15
        Me.TextBox_Basic_Filename.Text = "example"
        '
        'TextBox_Basic_Word_Directory
        '
        Me.TextBox_Basic_Word_Directory.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_Basic_Word_Directory.Location = New System.Drawing.Point(187, 41)
        Me.TextBox_Basic_Word_Directory.Name = "TextBox_Basic_Word_Directory"
        Me.TextBox_Basic_Word_Directory.Size = New System.Drawing.Size(317, 21)
        Me.TextBox_Basic_Word_Directory.TabIndex = 14
        Me.TextBox_Basic_Word_Directory.Text = "D:\PhiPsi example"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Filename of input data"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Working directory"
        '
        'TextBox_Basic_Num_of_Steps
        '
        Me.TextBox_Basic_Num_of_Steps.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_Basic_Num_of_Steps.Location = New System.Drawing.Point(187, 155)
        Me.TextBox_Basic_Num_of_Steps.Name = "TextBox_Basic_Num_of_Steps"
        Me.TextBox_Basic_Num_of_Steps.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_Basic_Num_of_Steps.TabIndex = 11
        Me.TextBox_Basic_Num_of_Steps.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Number of analysis steps"
        '
        'ComboBox_Basic_LSS
        '
        Me.ComboBox_Basic_LSS.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ComboBox_Basic_LSS.FormattingEnabled = True
        Me.ComboBox_Basic_LSS.Items.AddRange(New Object() {"1. Direct solver (slow)", "2. Gauss elimination (slow)", "3. Pardiso (not avaliable yet)", "4. ITPACK (Iterative solver, moderate speed)", "5. LAPACK (default, moderate speed, stable)", "6. MUMPS (speedy, high-performance)", "7. UMFPACK (speedy, high-performance)"})
        Me.ComboBox_Basic_LSS.Location = New System.Drawing.Point(187, 133)
        Me.ComboBox_Basic_LSS.Name = "ComboBox_Basic_LSS"
        Me.ComboBox_Basic_LSS.Size = New System.Drawing.Size(317, 20)
        Me.ComboBox_Basic_LSS.TabIndex = 9
        Me.ComboBox_Basic_LSS.Text = "5. LAPACK (default, moderate speed, stable)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Linear system solver"
        '
        'ComboBox_Analysys_type
        '
        Me.ComboBox_Analysys_type.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ComboBox_Analysys_type.FormattingEnabled = True
        Me.ComboBox_Analysys_type.Items.AddRange(New Object() {"1. Static analysis", "2. Implicit dynamic analysis", "3. Hydraulic fracturing simulation", "4. blank", "5. blank", "6. Explicit dynamic analysis"})
        Me.ComboBox_Analysys_type.Location = New System.Drawing.Point(187, 110)
        Me.ComboBox_Analysys_type.Name = "ComboBox_Analysys_type"
        Me.ComboBox_Analysys_type.Size = New System.Drawing.Size(317, 20)
        Me.ComboBox_Analysys_type.TabIndex = 7
        Me.ComboBox_Analysys_type.Text = "1. Static analysis"
        '
        'RadioButton_Dimension3
        '
        Me.RadioButton_Dimension3.AutoSize = True
        Me.RadioButton_Dimension3.Location = New System.Drawing.Point(401, 90)
        Me.RadioButton_Dimension3.Name = "RadioButton_Dimension3"
        Me.RadioButton_Dimension3.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton_Dimension3.TabIndex = 4
        Me.RadioButton_Dimension3.Text = "3D"
        Me.RadioButton_Dimension3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Analysis type"
        '
        'RadioButton_Dimension1
        '
        Me.RadioButton_Dimension1.AutoSize = True
        Me.RadioButton_Dimension1.Checked = True
        Me.RadioButton_Dimension1.Location = New System.Drawing.Point(187, 90)
        Me.RadioButton_Dimension1.Name = "RadioButton_Dimension1"
        Me.RadioButton_Dimension1.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton_Dimension1.TabIndex = 2
        Me.RadioButton_Dimension1.TabStop = True
        Me.RadioButton_Dimension1.Text = "Plane stress"
        Me.RadioButton_Dimension1.UseVisualStyleBackColor = True
        '
        'RadioButton_Dimension2
        '
        Me.RadioButton_Dimension2.AutoSize = True
        Me.RadioButton_Dimension2.Location = New System.Drawing.Point(294, 90)
        Me.RadioButton_Dimension2.Name = "RadioButton_Dimension2"
        Me.RadioButton_Dimension2.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton_Dimension2.TabIndex = 1
        Me.RadioButton_Dimension2.Text = "Plane strain"
        Me.RadioButton_Dimension2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dimension"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(35, 359)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 28)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(379, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 28)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Save and Exit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox_Contact)
        Me.GroupBox1.Controls.Add(Me.TextBox_Propagation_factor)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ComboBox_CFCP)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox_SIFs)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(510, 121)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Crack Settings"
        '
        'CheckBox_Contact
        '
        Me.CheckBox_Contact.AutoSize = True
        Me.CheckBox_Contact.Checked = True
        Me.CheckBox_Contact.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Contact.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox_Contact.Location = New System.Drawing.Point(16, 95)
        Me.CheckBox_Contact.Name = "CheckBox_Contact"
        Me.CheckBox_Contact.Size = New System.Drawing.Size(180, 16)
        Me.CheckBox_Contact.TabIndex = 17
        Me.CheckBox_Contact.Text = "Contact of crack surfaces "
        Me.CheckBox_Contact.UseVisualStyleBackColor = True
        '
        'TextBox_Propagation_factor
        '
        Me.TextBox_Propagation_factor.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.TextBox_Propagation_factor.Location = New System.Drawing.Point(187, 70)
        Me.TextBox_Propagation_factor.Name = "TextBox_Propagation_factor"
        Me.TextBox_Propagation_factor.Size = New System.Drawing.Size(63, 21)
        Me.TextBox_Propagation_factor.TabIndex = 11
        Me.TextBox_Propagation_factor.Text = "1.6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Propagation step factor"
        '
        'ComboBox_CFCP
        '
        Me.ComboBox_CFCP.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ComboBox_CFCP.FormattingEnabled = True
        Me.ComboBox_CFCP.Items.AddRange(New Object() {"1. The  maximum tensile circumferential stress criterion", "2. Weighted average maximum principal tensile stress criterion"})
        Me.ComboBox_CFCP.Location = New System.Drawing.Point(187, 46)
        Me.ComboBox_CFCP.Name = "ComboBox_CFCP"
        Me.ComboBox_CFCP.Size = New System.Drawing.Size(317, 20)
        Me.ComboBox_CFCP.TabIndex = 9
        Me.ComboBox_CFCP.Text = "1. Maximum tensile circumferential stress criterion"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Crack propagation criterion"
        '
        'ComboBox_SIFs
        '
        Me.ComboBox_SIFs.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ComboBox_SIFs.FormattingEnabled = True
        Me.ComboBox_SIFs.Items.AddRange(New Object() {"1. Displacement interpolation method", "2. The interaction integral method"})
        Me.ComboBox_SIFs.Location = New System.Drawing.Point(187, 22)
        Me.ComboBox_SIFs.Name = "ComboBox_SIFs"
        Me.ComboBox_SIFs.Size = New System.Drawing.Size(317, 20)
        Me.ComboBox_SIFs.TabIndex = 7
        Me.ComboBox_SIFs.Text = "2. The interaction integral method"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(161, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Calculation method of SIFs"
        '
        'Analysis_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 403)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox_Basic_Setting)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Analysis_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analysis settings"
        Me.GroupBox_Basic_Setting.ResumeLayout(False)
        Me.GroupBox_Basic_Setting.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Basic_Setting As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Dimension2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Dimension1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Dimension3 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_Analysys_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Basic_LSS As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Basic_Num_of_Steps As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Basic_Filename As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Basic_Word_Directory As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Propagation_factor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CFCP As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SIFs As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Contact As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox_keywords_file As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
