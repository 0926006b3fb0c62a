Partial Class MainForm
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton_Open = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpenMainControlFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Create_New_Project_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Setting = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton_Model = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PlotModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton_Meshing = New System.Windows.Forms.ToolStripSplitButton()
        Me.SetMeshSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformMeshingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDown_Create_Crack = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CreateCrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateInclusionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateVoidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDown_Boundary_and_Force = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Fix_point_x_SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fix_point_y_SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fix_line_x_SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fix_line_y_SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Apply_force_point_x_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Apply_force_point_y_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Apply_pressure_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyGravityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_Analysis_Settings = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AnalysisSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_List = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Plot_mesh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Solve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Stop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Set_Post_Step = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Plot_Deformation = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton_Contour = New System.Windows.Forms.ToolStripSplitButton()
        Me.Dis_Contour_x_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dis_Contour_y_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stress_x_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stress_y_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stress_xy_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stress_mises_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton_Plot_Curve = New System.Windows.Forms.ToolStripSplitButton()
        Me.PressureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApertureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton_Animations = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DeformationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplacementXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplacementYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MisesStressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StressXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StressYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StressXyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Zoom_In = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Zoom_Out = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Zoom_fit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Move_Left = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Move_Right = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Move_Down = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Move_Up = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Front_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Back_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Top_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Bottom_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Left_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Right_view = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Screen_Shot = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.PythonTool1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PythonTool2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton_Help = New System.Windows.Forms.ToolStripSplitButton()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhiPsiKeywordsManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SimpleOpenGlControl1 = New Tao.Platform.Windows.SimpleOpenGlControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox_Main = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox_Keywords_OK = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Crack_OK = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox_Main = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label_Memory_Usage = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label_Mouse_y = New System.Windows.Forms.Label()
        Me.Label_Mouse_x = New System.Windows.Forms.Label()
        Me.PictureBox_POST_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Solve_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Keywords_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Crack_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Mesh_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Model_NO = New System.Windows.Forms.PictureBox()
        Me.PictureBox_POST_OK = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox_Solve_OK = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox_Model_OK = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Mesh_OK = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Keywords_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Crack_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_Main.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_POST_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Solve_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Keywords_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Crack_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Mesh_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Model_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_POST_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Solve_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Model_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Mesh_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton_Open, Me.ToolStripSeparator1, Me.ToolStripButton_Setting, Me.ToolStripSeparator4, Me.ToolStripDropDownButton_Model, Me.ToolStripSplitButton_Meshing, Me.ToolStripDropDown_Create_Crack, Me.ToolStripDropDown_Boundary_and_Force, Me.ToolStripDropDownButton_Analysis_Settings, Me.ToolStripSeparator8, Me.ToolStripButton_List, Me.ToolStripButton_Plot_mesh, Me.ToolStripSeparator2, Me.ToolStripButton_Solve, Me.ToolStripButton_Stop, Me.ToolStripSeparator5, Me.ToolStripButton_Set_Post_Step, Me.ToolStripButton_Plot_Deformation, Me.ToolStripSplitButton_Contour, Me.ToolStripSplitButton_Plot_Curve, Me.ToolStripDropDownButton_Animations, Me.ToolStripSeparator3, Me.ToolStripButton_Zoom_In, Me.ToolStripButton_Zoom_Out, Me.ToolStripButton_Zoom_fit, Me.ToolStripSeparator9, Me.ToolStripButton_Move_Left, Me.ToolStripButton_Move_Right, Me.ToolStripButton_Move_Down, Me.ToolStripButton_Move_Up, Me.ToolStripSeparator6, Me.ToolStripButton_Front_view, Me.ToolStripButton_Back_view, Me.ToolStripButton_Top_view, Me.ToolStripButton_Bottom_view, Me.ToolStripButton_Left_view, Me.ToolStripButton_Right_view, Me.ToolStripSeparator10, Me.ToolStripButton_Screen_Shot, Me.ToolStripSeparator7, Me.ToolStripSplitButton1, Me.ToolStripSeparator11, Me.ToolStripSplitButton_Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1186, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton_Open
        '
        Me.ToolStripDropDownButton_Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_Open.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMainControlFileToolStripMenuItem, Me.Create_New_Project_ToolStripMenuItem, Me.OpenResultToolStripMenuItem, Me.ClearAllToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ToolStripDropDownButton_Open.Image = CType(resources.GetObject("ToolStripDropDownButton_Open.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Open.Name = "ToolStripDropDownButton_Open"
        Me.ToolStripDropDownButton_Open.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDownButton_Open.Text = "Open file"
        '
        'OpenMainControlFileToolStripMenuItem
        '
        Me.OpenMainControlFileToolStripMenuItem.Image = CType(resources.GetObject("OpenMainControlFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenMainControlFileToolStripMenuItem.Name = "OpenMainControlFileToolStripMenuItem"
        Me.OpenMainControlFileToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
        Me.OpenMainControlFileToolStripMenuItem.Text = "Open existing keywords file"
        '
        'Create_New_Project_ToolStripMenuItem
        '
        Me.Create_New_Project_ToolStripMenuItem.Image = CType(resources.GetObject("Create_New_Project_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Create_New_Project_ToolStripMenuItem.Name = "Create_New_Project_ToolStripMenuItem"
        Me.Create_New_Project_ToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
        Me.Create_New_Project_ToolStripMenuItem.Text = "Create a new project"
        '
        'ClearAllToolStripMenuItem
        '
        Me.ClearAllToolStripMenuItem.Enabled = False
        Me.ClearAllToolStripMenuItem.Image = CType(resources.GetObject("ClearAllToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearAllToolStripMenuItem.Name = "ClearAllToolStripMenuItem"
        Me.ClearAllToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
        Me.ClearAllToolStripMenuItem.Text = "Clear all"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Setting
        '
        Me.ToolStripButton_Setting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Setting.Image = CType(resources.GetObject("ToolStripButton_Setting.Image"), System.Drawing.Image)
        Me.ToolStripButton_Setting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Setting.Name = "ToolStripButton_Setting"
        Me.ToolStripButton_Setting.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Setting.Text = "Settings"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripDropDownButton_Model
        '
        Me.ToolStripDropDownButton_Model.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_Model.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlotModelToolStripMenuItem, Me.ToolStripSeparator12, Me.CreateLineToolStripMenuItem, Me.CreateToolStripMenuItem, Me.CreateCircleToolStripMenuItem})
        Me.ToolStripDropDownButton_Model.Enabled = False
        Me.ToolStripDropDownButton_Model.Image = CType(resources.GetObject("ToolStripDropDownButton_Model.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Model.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Model.Name = "ToolStripDropDownButton_Model"
        Me.ToolStripDropDownButton_Model.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDownButton_Model.Text = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton_Model.ToolTipText = "Model creation"
        '
        'PlotModelToolStripMenuItem
        '
        Me.PlotModelToolStripMenuItem.Enabled = False
        Me.PlotModelToolStripMenuItem.Image = CType(resources.GetObject("PlotModelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PlotModelToolStripMenuItem.Name = "PlotModelToolStripMenuItem"
        Me.PlotModelToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.PlotModelToolStripMenuItem.Text = "Plot model"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(170, 6)
        '
        'CreateLineToolStripMenuItem
        '
        Me.CreateLineToolStripMenuItem.Enabled = False
        Me.CreateLineToolStripMenuItem.Image = CType(resources.GetObject("CreateLineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateLineToolStripMenuItem.Name = "CreateLineToolStripMenuItem"
        Me.CreateLineToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.CreateLineToolStripMenuItem.Text = "Create line"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Image = CType(resources.GetObject("CreateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.CreateToolStripMenuItem.Text = "Create polygon"
        '
        'CreateCircleToolStripMenuItem
        '
        Me.CreateCircleToolStripMenuItem.Enabled = False
        Me.CreateCircleToolStripMenuItem.Image = CType(resources.GetObject("CreateCircleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateCircleToolStripMenuItem.Name = "CreateCircleToolStripMenuItem"
        Me.CreateCircleToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.CreateCircleToolStripMenuItem.Text = "Create circle"
        '
        'ToolStripSplitButton_Meshing
        '
        Me.ToolStripSplitButton_Meshing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton_Meshing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetMeshSizeToolStripMenuItem, Me.PerformMeshingToolStripMenuItem})
        Me.ToolStripSplitButton_Meshing.Enabled = False
        Me.ToolStripSplitButton_Meshing.Image = CType(resources.GetObject("ToolStripSplitButton_Meshing.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Meshing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Meshing.Name = "ToolStripSplitButton_Meshing"
        Me.ToolStripSplitButton_Meshing.Size = New System.Drawing.Size(37, 24)
        Me.ToolStripSplitButton_Meshing.Text = "Meshing"
        '
        'SetMeshSizeToolStripMenuItem
        '
        Me.SetMeshSizeToolStripMenuItem.Image = CType(resources.GetObject("SetMeshSizeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetMeshSizeToolStripMenuItem.Name = "SetMeshSizeToolStripMenuItem"
        Me.SetMeshSizeToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.SetMeshSizeToolStripMenuItem.Text = "Set mesh size"
        '
        'PerformMeshingToolStripMenuItem
        '
        Me.PerformMeshingToolStripMenuItem.Image = CType(resources.GetObject("PerformMeshingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PerformMeshingToolStripMenuItem.Name = "PerformMeshingToolStripMenuItem"
        Me.PerformMeshingToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.PerformMeshingToolStripMenuItem.Text = "Perform meshing"
        '
        'ToolStripDropDown_Create_Crack
        '
        Me.ToolStripDropDown_Create_Crack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDown_Create_Crack.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCrackToolStripMenuItem, Me.CreateInclusionToolStripMenuItem, Me.CreateVoidToolStripMenuItem})
        Me.ToolStripDropDown_Create_Crack.Enabled = False
        Me.ToolStripDropDown_Create_Crack.Image = CType(resources.GetObject("ToolStripDropDown_Create_Crack.Image"), System.Drawing.Image)
        Me.ToolStripDropDown_Create_Crack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDown_Create_Crack.Name = "ToolStripDropDown_Create_Crack"
        Me.ToolStripDropDown_Create_Crack.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDown_Create_Crack.Text = "ToolStripDropDownButton2"
        Me.ToolStripDropDown_Create_Crack.ToolTipText = "Crack, inclusion, void"
        '
        'CreateCrackToolStripMenuItem
        '
        Me.CreateCrackToolStripMenuItem.Image = CType(resources.GetObject("CreateCrackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateCrackToolStripMenuItem.Name = "CreateCrackToolStripMenuItem"
        Me.CreateCrackToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.CreateCrackToolStripMenuItem.Text = "Create crack"
        '
        'CreateInclusionToolStripMenuItem
        '
        Me.CreateInclusionToolStripMenuItem.Image = CType(resources.GetObject("CreateInclusionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateInclusionToolStripMenuItem.Name = "CreateInclusionToolStripMenuItem"
        Me.CreateInclusionToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.CreateInclusionToolStripMenuItem.Text = "Create inclusion"
        '
        'CreateVoidToolStripMenuItem
        '
        Me.CreateVoidToolStripMenuItem.Image = CType(resources.GetObject("CreateVoidToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreateVoidToolStripMenuItem.Name = "CreateVoidToolStripMenuItem"
        Me.CreateVoidToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.CreateVoidToolStripMenuItem.Text = "Create void"
        '
        'ToolStripDropDown_Boundary_and_Force
        '
        Me.ToolStripDropDown_Boundary_and_Force.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDown_Boundary_and_Force.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Fix_point_x_SettingToolStripMenuItem, Me.Fix_point_y_SettingToolStripMenuItem, Me.Fix_line_x_SettingToolStripMenuItem, Me.Fix_line_y_SettingToolStripMenuItem, Me.Apply_force_point_x_ToolStripMenuItem, Me.Apply_force_point_y_ToolStripMenuItem, Me.Apply_pressure_ToolStripMenuItem, Me.ApplyGravityToolStripMenuItem})
        Me.ToolStripDropDown_Boundary_and_Force.Enabled = False
        Me.ToolStripDropDown_Boundary_and_Force.Image = CType(resources.GetObject("ToolStripDropDown_Boundary_and_Force.Image"), System.Drawing.Image)
        Me.ToolStripDropDown_Boundary_and_Force.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDown_Boundary_and_Force.Name = "ToolStripDropDown_Boundary_and_Force"
        Me.ToolStripDropDown_Boundary_and_Force.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDown_Boundary_and_Force.Text = "ToolStripDropDownButton3"
        Me.ToolStripDropDown_Boundary_and_Force.ToolTipText = "Boundary condition and force"
        '
        'Fix_point_x_SettingToolStripMenuItem
        '
        Me.Fix_point_x_SettingToolStripMenuItem.Image = CType(resources.GetObject("Fix_point_x_SettingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Fix_point_x_SettingToolStripMenuItem.Name = "Fix_point_x_SettingToolStripMenuItem"
        Me.Fix_point_x_SettingToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Fix_point_x_SettingToolStripMenuItem.Text = "Fix x freedom of a point"
        '
        'Fix_point_y_SettingToolStripMenuItem
        '
        Me.Fix_point_y_SettingToolStripMenuItem.Image = CType(resources.GetObject("Fix_point_y_SettingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Fix_point_y_SettingToolStripMenuItem.Name = "Fix_point_y_SettingToolStripMenuItem"
        Me.Fix_point_y_SettingToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Fix_point_y_SettingToolStripMenuItem.Text = "Fix y freedom of a point"
        '
        'Fix_line_x_SettingToolStripMenuItem
        '
        Me.Fix_line_x_SettingToolStripMenuItem.Image = CType(resources.GetObject("Fix_line_x_SettingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Fix_line_x_SettingToolStripMenuItem.Name = "Fix_line_x_SettingToolStripMenuItem"
        Me.Fix_line_x_SettingToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Fix_line_x_SettingToolStripMenuItem.Text = "Fix x freedom of a line"
        '
        'Fix_line_y_SettingToolStripMenuItem
        '
        Me.Fix_line_y_SettingToolStripMenuItem.Image = CType(resources.GetObject("Fix_line_y_SettingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Fix_line_y_SettingToolStripMenuItem.Name = "Fix_line_y_SettingToolStripMenuItem"
        Me.Fix_line_y_SettingToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Fix_line_y_SettingToolStripMenuItem.Text = "Fix y freedom of a line"
        '
        'Apply_force_point_x_ToolStripMenuItem
        '
        Me.Apply_force_point_x_ToolStripMenuItem.Image = CType(resources.GetObject("Apply_force_point_x_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Apply_force_point_x_ToolStripMenuItem.Name = "Apply_force_point_x_ToolStripMenuItem"
        Me.Apply_force_point_x_ToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Apply_force_point_x_ToolStripMenuItem.Text = "Apply x force to a point"
        '
        'Apply_force_point_y_ToolStripMenuItem
        '
        Me.Apply_force_point_y_ToolStripMenuItem.Image = CType(resources.GetObject("Apply_force_point_y_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Apply_force_point_y_ToolStripMenuItem.Name = "Apply_force_point_y_ToolStripMenuItem"
        Me.Apply_force_point_y_ToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Apply_force_point_y_ToolStripMenuItem.Text = "Apply y force to a point"
        '
        'Apply_pressure_ToolStripMenuItem
        '
        Me.Apply_pressure_ToolStripMenuItem.Image = CType(resources.GetObject("Apply_pressure_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Apply_pressure_ToolStripMenuItem.Name = "Apply_pressure_ToolStripMenuItem"
        Me.Apply_pressure_ToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.Apply_pressure_ToolStripMenuItem.Text = "Apply pressure to a line"
        '
        'ApplyGravityToolStripMenuItem
        '
        Me.ApplyGravityToolStripMenuItem.Image = CType(resources.GetObject("ApplyGravityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ApplyGravityToolStripMenuItem.Name = "ApplyGravityToolStripMenuItem"
        Me.ApplyGravityToolStripMenuItem.Size = New System.Drawing.Size(237, 24)
        Me.ApplyGravityToolStripMenuItem.Text = "Apply gravity (y direction)"
        '
        'ToolStripDropDownButton_Analysis_Settings
        '
        Me.ToolStripDropDownButton_Analysis_Settings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_Analysis_Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnalysisSettingsToolStripMenuItem, Me.MaterialToolStripMenuItem})
        Me.ToolStripDropDownButton_Analysis_Settings.Enabled = False
        Me.ToolStripDropDownButton_Analysis_Settings.Image = CType(resources.GetObject("ToolStripDropDownButton_Analysis_Settings.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Analysis_Settings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Analysis_Settings.Name = "ToolStripDropDownButton_Analysis_Settings"
        Me.ToolStripDropDownButton_Analysis_Settings.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDownButton_Analysis_Settings.Text = "ToolStripDropDownButton4"
        Me.ToolStripDropDownButton_Analysis_Settings.ToolTipText = "Analysis setting"
        '
        'AnalysisSettingsToolStripMenuItem
        '
        Me.AnalysisSettingsToolStripMenuItem.Image = CType(resources.GetObject("AnalysisSettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnalysisSettingsToolStripMenuItem.Name = "AnalysisSettingsToolStripMenuItem"
        Me.AnalysisSettingsToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.AnalysisSettingsToolStripMenuItem.Text = "Analysis Settings"
        '
        'MaterialToolStripMenuItem
        '
        Me.MaterialToolStripMenuItem.Image = CType(resources.GetObject("MaterialToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MaterialToolStripMenuItem.Name = "MaterialToolStripMenuItem"
        Me.MaterialToolStripMenuItem.Size = New System.Drawing.Size(202, 24)
        Me.MaterialToolStripMenuItem.Text = "Material parameters"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_List
        '
        Me.ToolStripButton_List.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_List.Enabled = False
        Me.ToolStripButton_List.Image = CType(resources.GetObject("ToolStripButton_List.Image"), System.Drawing.Image)
        Me.ToolStripButton_List.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_List.Name = "ToolStripButton_List"
        Me.ToolStripButton_List.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_List.Text = "Edit keywords file"
        '
        'ToolStripButton_Plot_mesh
        '
        Me.ToolStripButton_Plot_mesh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Plot_mesh.Enabled = False
        Me.ToolStripButton_Plot_mesh.Image = CType(resources.GetObject("ToolStripButton_Plot_mesh.Image"), System.Drawing.Image)
        Me.ToolStripButton_Plot_mesh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Plot_mesh.Name = "ToolStripButton_Plot_mesh"
        Me.ToolStripButton_Plot_mesh.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Plot_mesh.Text = "Plot mesh"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Solve
        '
        Me.ToolStripButton_Solve.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Solve.Enabled = False
        Me.ToolStripButton_Solve.Image = CType(resources.GetObject("ToolStripButton_Solve.Image"), System.Drawing.Image)
        Me.ToolStripButton_Solve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Solve.Name = "ToolStripButton_Solve"
        Me.ToolStripButton_Solve.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Solve.Text = "Solve"
        '
        'ToolStripButton_Stop
        '
        Me.ToolStripButton_Stop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Stop.Enabled = False
        Me.ToolStripButton_Stop.Image = CType(resources.GetObject("ToolStripButton_Stop.Image"), System.Drawing.Image)
        Me.ToolStripButton_Stop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Stop.Name = "ToolStripButton_Stop"
        Me.ToolStripButton_Stop.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Stop.Text = "Stop solving"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Set_Post_Step
        '
        Me.ToolStripButton_Set_Post_Step.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Set_Post_Step.Enabled = False
        Me.ToolStripButton_Set_Post_Step.Image = CType(resources.GetObject("ToolStripButton_Set_Post_Step.Image"), System.Drawing.Image)
        Me.ToolStripButton_Set_Post_Step.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Set_Post_Step.Name = "ToolStripButton_Set_Post_Step"
        Me.ToolStripButton_Set_Post_Step.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Set_Post_Step.Text = "Set post step number"
        '
        'ToolStripButton_Plot_Deformation
        '
        Me.ToolStripButton_Plot_Deformation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Plot_Deformation.Enabled = False
        Me.ToolStripButton_Plot_Deformation.Image = CType(resources.GetObject("ToolStripButton_Plot_Deformation.Image"), System.Drawing.Image)
        Me.ToolStripButton_Plot_Deformation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Plot_Deformation.Name = "ToolStripButton_Plot_Deformation"
        Me.ToolStripButton_Plot_Deformation.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Plot_Deformation.Text = "Plot deformation"
        '
        'ToolStripSplitButton_Contour
        '
        Me.ToolStripSplitButton_Contour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton_Contour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Dis_Contour_x_ToolStripMenuItem, Me.Dis_Contour_y_ToolStripMenuItem, Me.stress_x_ToolStripMenuItem, Me.stress_y_ToolStripMenuItem, Me.stress_xy_ToolStripMenuItem, Me.stress_mises_ToolStripMenuItem})
        Me.ToolStripSplitButton_Contour.Enabled = False
        Me.ToolStripSplitButton_Contour.Image = CType(resources.GetObject("ToolStripSplitButton_Contour.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Contour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Contour.Name = "ToolStripSplitButton_Contour"
        Me.ToolStripSplitButton_Contour.Size = New System.Drawing.Size(37, 24)
        Me.ToolStripSplitButton_Contour.Text = "Plot contours"
        '
        'Dis_Contour_x_ToolStripMenuItem
        '
        Me.Dis_Contour_x_ToolStripMenuItem.Image = CType(resources.GetObject("Dis_Contour_x_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Dis_Contour_x_ToolStripMenuItem.Name = "Dis_Contour_x_ToolStripMenuItem"
        Me.Dis_Contour_x_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.Dis_Contour_x_ToolStripMenuItem.Text = "Displacement contour in x direction"
        '
        'Dis_Contour_y_ToolStripMenuItem
        '
        Me.Dis_Contour_y_ToolStripMenuItem.Image = CType(resources.GetObject("Dis_Contour_y_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Dis_Contour_y_ToolStripMenuItem.Name = "Dis_Contour_y_ToolStripMenuItem"
        Me.Dis_Contour_y_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.Dis_Contour_y_ToolStripMenuItem.Text = "Displacement contour in y direction"
        '
        'stress_x_ToolStripMenuItem
        '
        Me.stress_x_ToolStripMenuItem.Image = CType(resources.GetObject("stress_x_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.stress_x_ToolStripMenuItem.Name = "stress_x_ToolStripMenuItem"
        Me.stress_x_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.stress_x_ToolStripMenuItem.Text = "Stress x contour"
        '
        'stress_y_ToolStripMenuItem
        '
        Me.stress_y_ToolStripMenuItem.Image = CType(resources.GetObject("stress_y_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.stress_y_ToolStripMenuItem.Name = "stress_y_ToolStripMenuItem"
        Me.stress_y_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.stress_y_ToolStripMenuItem.Text = "Stress y contour"
        '
        'stress_xy_ToolStripMenuItem
        '
        Me.stress_xy_ToolStripMenuItem.Image = CType(resources.GetObject("stress_xy_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.stress_xy_ToolStripMenuItem.Name = "stress_xy_ToolStripMenuItem"
        Me.stress_xy_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.stress_xy_ToolStripMenuItem.Text = "Stress xy contour"
        '
        'stress_mises_ToolStripMenuItem
        '
        Me.stress_mises_ToolStripMenuItem.Image = CType(resources.GetObject("stress_mises_ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.stress_mises_ToolStripMenuItem.Name = "stress_mises_ToolStripMenuItem"
        Me.stress_mises_ToolStripMenuItem.Size = New System.Drawing.Size(299, 24)
        Me.stress_mises_ToolStripMenuItem.Text = "Stress Mises contour"
        '
        'ToolStripSplitButton_Plot_Curve
        '
        Me.ToolStripSplitButton_Plot_Curve.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton_Plot_Curve.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PressureToolStripMenuItem, Me.ApertureToolStripMenuItem})
        Me.ToolStripSplitButton_Plot_Curve.Enabled = False
        Me.ToolStripSplitButton_Plot_Curve.Image = CType(resources.GetObject("ToolStripSplitButton_Plot_Curve.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Plot_Curve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Plot_Curve.Name = "ToolStripSplitButton_Plot_Curve"
        Me.ToolStripSplitButton_Plot_Curve.Size = New System.Drawing.Size(37, 24)
        Me.ToolStripSplitButton_Plot_Curve.Text = "Plot curves"
        '
        'PressureToolStripMenuItem
        '
        Me.PressureToolStripMenuItem.Image = CType(resources.GetObject("PressureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PressureToolStripMenuItem.Name = "PressureToolStripMenuItem"
        Me.PressureToolStripMenuItem.Size = New System.Drawing.Size(197, 24)
        Me.PressureToolStripMenuItem.Text = "Plot pressure curve"
        '
        'ApertureToolStripMenuItem
        '
        Me.ApertureToolStripMenuItem.Name = "ApertureToolStripMenuItem"
        Me.ApertureToolStripMenuItem.Size = New System.Drawing.Size(197, 24)
        Me.ApertureToolStripMenuItem.Text = "Plot aperture curve"
        '
        'ToolStripDropDownButton_Animations
        '
        Me.ToolStripDropDownButton_Animations.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton_Animations.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeformationToolStripMenuItem1, Me.DisplacementXToolStripMenuItem, Me.DisplacementYToolStripMenuItem, Me.MisesStressToolStripMenuItem, Me.StressXToolStripMenuItem, Me.StressYToolStripMenuItem, Me.StressXyToolStripMenuItem})
        Me.ToolStripDropDownButton_Animations.Enabled = False
        Me.ToolStripDropDownButton_Animations.Image = CType(resources.GetObject("ToolStripDropDownButton_Animations.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton_Animations.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton_Animations.Name = "ToolStripDropDownButton_Animations"
        Me.ToolStripDropDownButton_Animations.Size = New System.Drawing.Size(33, 24)
        Me.ToolStripDropDownButton_Animations.Text = "Generate animation"
        '
        'DeformationToolStripMenuItem1
        '
        Me.DeformationToolStripMenuItem1.Image = CType(resources.GetObject("DeformationToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DeformationToolStripMenuItem1.Name = "DeformationToolStripMenuItem1"
        Me.DeformationToolStripMenuItem1.Size = New System.Drawing.Size(173, 24)
        Me.DeformationToolStripMenuItem1.Text = "Deformation"
        '
        'DisplacementXToolStripMenuItem
        '
        Me.DisplacementXToolStripMenuItem.Name = "DisplacementXToolStripMenuItem"
        Me.DisplacementXToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.DisplacementXToolStripMenuItem.Text = "Displacement x"
        '
        'DisplacementYToolStripMenuItem
        '
        Me.DisplacementYToolStripMenuItem.Name = "DisplacementYToolStripMenuItem"
        Me.DisplacementYToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.DisplacementYToolStripMenuItem.Text = "Displacement y"
        '
        'MisesStressToolStripMenuItem
        '
        Me.MisesStressToolStripMenuItem.Name = "MisesStressToolStripMenuItem"
        Me.MisesStressToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.MisesStressToolStripMenuItem.Text = "Mises stress"
        '
        'StressXToolStripMenuItem
        '
        Me.StressXToolStripMenuItem.Name = "StressXToolStripMenuItem"
        Me.StressXToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.StressXToolStripMenuItem.Text = "Stress x"
        '
        'StressYToolStripMenuItem
        '
        Me.StressYToolStripMenuItem.Name = "StressYToolStripMenuItem"
        Me.StressYToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.StressYToolStripMenuItem.Text = "Stress y"
        '
        'StressXyToolStripMenuItem
        '
        Me.StressXyToolStripMenuItem.Name = "StressXyToolStripMenuItem"
        Me.StressXyToolStripMenuItem.Size = New System.Drawing.Size(173, 24)
        Me.StressXyToolStripMenuItem.Text = "Stress xy"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Zoom_In
        '
        Me.ToolStripButton_Zoom_In.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Zoom_In.Image = CType(resources.GetObject("ToolStripButton_Zoom_In.Image"), System.Drawing.Image)
        Me.ToolStripButton_Zoom_In.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Zoom_In.Name = "ToolStripButton_Zoom_In"
        Me.ToolStripButton_Zoom_In.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Zoom_In.Text = "Zoom in"
        '
        'ToolStripButton_Zoom_Out
        '
        Me.ToolStripButton_Zoom_Out.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Zoom_Out.Image = CType(resources.GetObject("ToolStripButton_Zoom_Out.Image"), System.Drawing.Image)
        Me.ToolStripButton_Zoom_Out.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Zoom_Out.Name = "ToolStripButton_Zoom_Out"
        Me.ToolStripButton_Zoom_Out.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Zoom_Out.Text = "Zoom out"
        '
        'ToolStripButton_Zoom_fit
        '
        Me.ToolStripButton_Zoom_fit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Zoom_fit.Image = CType(resources.GetObject("ToolStripButton_Zoom_fit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Zoom_fit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Zoom_fit.Name = "ToolStripButton_Zoom_fit"
        Me.ToolStripButton_Zoom_fit.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Zoom_fit.Text = "Zoom fit"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Move_Left
        '
        Me.ToolStripButton_Move_Left.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Move_Left.Enabled = False
        Me.ToolStripButton_Move_Left.Image = CType(resources.GetObject("ToolStripButton_Move_Left.Image"), System.Drawing.Image)
        Me.ToolStripButton_Move_Left.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Move_Left.Name = "ToolStripButton_Move_Left"
        Me.ToolStripButton_Move_Left.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Move_Left.Text = "Move left"
        '
        'ToolStripButton_Move_Right
        '
        Me.ToolStripButton_Move_Right.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Move_Right.Enabled = False
        Me.ToolStripButton_Move_Right.Image = CType(resources.GetObject("ToolStripButton_Move_Right.Image"), System.Drawing.Image)
        Me.ToolStripButton_Move_Right.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Move_Right.Name = "ToolStripButton_Move_Right"
        Me.ToolStripButton_Move_Right.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Move_Right.Text = "Move right"
        '
        'ToolStripButton_Move_Down
        '
        Me.ToolStripButton_Move_Down.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Move_Down.Enabled = False
        Me.ToolStripButton_Move_Down.Image = CType(resources.GetObject("ToolStripButton_Move_Down.Image"), System.Drawing.Image)
        Me.ToolStripButton_Move_Down.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Move_Down.Name = "ToolStripButton_Move_Down"
        Me.ToolStripButton_Move_Down.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Move_Down.Text = "Move down"
        '
        'ToolStripButton_Move_Up
        '
        Me.ToolStripButton_Move_Up.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Move_Up.Enabled = False
        Me.ToolStripButton_Move_Up.Image = CType(resources.GetObject("ToolStripButton_Move_Up.Image"), System.Drawing.Image)
        Me.ToolStripButton_Move_Up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Move_Up.Name = "ToolStripButton_Move_Up"
        Me.ToolStripButton_Move_Up.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Move_Up.Text = "Move up"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Front_view
        '
        Me.ToolStripButton_Front_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Front_view.Enabled = False
        Me.ToolStripButton_Front_view.Image = CType(resources.GetObject("ToolStripButton_Front_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Front_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Front_view.Name = "ToolStripButton_Front_view"
        Me.ToolStripButton_Front_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Front_view.Text = "ToolStripButton2"
        Me.ToolStripButton_Front_view.ToolTipText = "Front view"
        '
        'ToolStripButton_Back_view
        '
        Me.ToolStripButton_Back_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Back_view.Enabled = False
        Me.ToolStripButton_Back_view.Image = CType(resources.GetObject("ToolStripButton_Back_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Back_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Back_view.Name = "ToolStripButton_Back_view"
        Me.ToolStripButton_Back_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Back_view.Text = "ToolStripButton3"
        Me.ToolStripButton_Back_view.ToolTipText = "Back view"
        '
        'ToolStripButton_Top_view
        '
        Me.ToolStripButton_Top_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Top_view.Enabled = False
        Me.ToolStripButton_Top_view.Image = CType(resources.GetObject("ToolStripButton_Top_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Top_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Top_view.Name = "ToolStripButton_Top_view"
        Me.ToolStripButton_Top_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Top_view.Text = "ToolStripButton4"
        Me.ToolStripButton_Top_view.ToolTipText = "Top view"
        '
        'ToolStripButton_Bottom_view
        '
        Me.ToolStripButton_Bottom_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Bottom_view.Enabled = False
        Me.ToolStripButton_Bottom_view.Image = CType(resources.GetObject("ToolStripButton_Bottom_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Bottom_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Bottom_view.Name = "ToolStripButton_Bottom_view"
        Me.ToolStripButton_Bottom_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Bottom_view.Text = "ToolStripButton5"
        Me.ToolStripButton_Bottom_view.ToolTipText = "Bottom view"
        '
        'ToolStripButton_Left_view
        '
        Me.ToolStripButton_Left_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Left_view.Enabled = False
        Me.ToolStripButton_Left_view.Image = CType(resources.GetObject("ToolStripButton_Left_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Left_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Left_view.Name = "ToolStripButton_Left_view"
        Me.ToolStripButton_Left_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Left_view.Text = "ToolStripButton6"
        Me.ToolStripButton_Left_view.ToolTipText = "Left view"
        '
        'ToolStripButton_Right_view
        '
        Me.ToolStripButton_Right_view.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Right_view.Enabled = False
        Me.ToolStripButton_Right_view.Image = CType(resources.GetObject("ToolStripButton_Right_view.Image"), System.Drawing.Image)
        Me.ToolStripButton_Right_view.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Right_view.Name = "ToolStripButton_Right_view"
        Me.ToolStripButton_Right_view.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Right_view.Text = "ToolStripButton1"
        Me.ToolStripButton_Right_view.ToolTipText = "Right view"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton_Screen_Shot
        '
        Me.ToolStripButton_Screen_Shot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_Screen_Shot.Image = CType(resources.GetObject("ToolStripButton_Screen_Shot.Image"), System.Drawing.Image)
        Me.ToolStripButton_Screen_Shot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Screen_Shot.Name = "ToolStripButton_Screen_Shot"
        Me.ToolStripButton_Screen_Shot.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton_Screen_Shot.Text = "Screen shot"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PythonTool1ToolStripMenuItem, Me.PythonTool2ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(37, 24)
        Me.ToolStripSplitButton1.Text = "Python tools"
        '
        'PythonTool1ToolStripMenuItem
        '
        Me.PythonTool1ToolStripMenuItem.Image = CType(resources.GetObject("PythonTool1ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PythonTool1ToolStripMenuItem.Name = "PythonTool1ToolStripMenuItem"
        Me.PythonTool1ToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.PythonTool1ToolStripMenuItem.Text = "Clear all results file"
        '
        'PythonTool2ToolStripMenuItem
        '
        Me.PythonTool2ToolStripMenuItem.Enabled = False
        Me.PythonTool2ToolStripMenuItem.Image = CType(resources.GetObject("PythonTool2ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PythonTool2ToolStripMenuItem.Name = "PythonTool2ToolStripMenuItem"
        Me.PythonTool2ToolStripMenuItem.Size = New System.Drawing.Size(193, 24)
        Me.PythonTool2ToolStripMenuItem.Text = "To be done"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripSplitButton_Help
        '
        Me.ToolStripSplitButton_Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem, Me.PhiPsiKeywordsManualToolStripMenuItem})
        Me.ToolStripSplitButton_Help.Image = CType(resources.GetObject("ToolStripSplitButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton_Help.Name = "ToolStripSplitButton_Help"
        Me.ToolStripSplitButton_Help.Size = New System.Drawing.Size(37, 24)
        Me.ToolStripSplitButton_Help.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.AboutToolStripMenuItem.Text = "About PhiPsi"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.HelpToolStripMenuItem.Text = "PhiPsi GUI help manual"
        '
        'PhiPsiKeywordsManualToolStripMenuItem
        '
        Me.PhiPsiKeywordsManualToolStripMenuItem.Image = CType(resources.GetObject("PhiPsiKeywordsManualToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PhiPsiKeywordsManualToolStripMenuItem.Name = "PhiPsiKeywordsManualToolStripMenuItem"
        Me.PhiPsiKeywordsManualToolStripMenuItem.Size = New System.Drawing.Size(226, 24)
        Me.PhiPsiKeywordsManualToolStripMenuItem.Text = "PhiPsi keywords manual"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1166, 594)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'SimpleOpenGlControl1
        '
        Me.SimpleOpenGlControl1.AccumBits = CType(0, Byte)
        Me.SimpleOpenGlControl1.AutoCheckErrors = False
        Me.SimpleOpenGlControl1.AutoFinish = False
        Me.SimpleOpenGlControl1.AutoMakeCurrent = True
        Me.SimpleOpenGlControl1.AutoSwapBuffers = True
        Me.SimpleOpenGlControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SimpleOpenGlControl1.BackgroundImage = CType(resources.GetObject("SimpleOpenGlControl1.BackgroundImage"), System.Drawing.Image)
        Me.SimpleOpenGlControl1.ColorBits = CType(32, Byte)
        Me.SimpleOpenGlControl1.DepthBits = CType(16, Byte)
        Me.SimpleOpenGlControl1.Location = New System.Drawing.Point(12, 33)
        Me.SimpleOpenGlControl1.Name = "SimpleOpenGlControl1"
        Me.SimpleOpenGlControl1.Size = New System.Drawing.Size(182, 146)
        Me.SimpleOpenGlControl1.StencilBits = CType(0, Byte)
        Me.SimpleOpenGlControl1.TabIndex = 2
        Me.SimpleOpenGlControl1.VSync = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'TextBox_Main
        '
        Me.TextBox_Main.BackColor = System.Drawing.Color.White
        Me.TextBox_Main.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBox_Main.Font = New System.Drawing.Font("微软雅黑", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_Main.ForeColor = System.Drawing.Color.DeepPink
        Me.TextBox_Main.Location = New System.Drawing.Point(12, 633)
        Me.TextBox_Main.Multiline = True
        Me.TextBox_Main.Name = "TextBox_Main"
        Me.TextBox_Main.ReadOnly = True
        Me.TextBox_Main.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Main.Size = New System.Drawing.Size(751, 98)
        Me.TextBox_Main.TabIndex = 999
        Me.TextBox_Main.TabStop = False
        Me.TextBox_Main.Text = resources.GetString("TextBox_Main.Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(159, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Keywords file"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Keywords_OK
        '
        Me.PictureBox_Keywords_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Keywords_OK.Image = CType(resources.GetObject("PictureBox_Keywords_OK.Image"), System.Drawing.Image)
        Me.PictureBox_Keywords_OK.InitialImage = Nothing
        Me.PictureBox_Keywords_OK.Location = New System.Drawing.Point(271, 12)
        Me.PictureBox_Keywords_OK.Name = "PictureBox_Keywords_OK"
        Me.PictureBox_Keywords_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Keywords_OK.TabIndex = 23
        Me.PictureBox_Keywords_OK.TabStop = False
        '
        'PictureBox_Crack_OK
        '
        Me.PictureBox_Crack_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Crack_OK.Image = CType(resources.GetObject("PictureBox_Crack_OK.Image"), System.Drawing.Image)
        Me.PictureBox_Crack_OK.InitialImage = Nothing
        Me.PictureBox_Crack_OK.Location = New System.Drawing.Point(122, 66)
        Me.PictureBox_Crack_OK.Name = "PictureBox_Crack_OK"
        Me.PictureBox_Crack_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Crack_OK.TabIndex = 30
        Me.PictureBox_Crack_OK.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(10, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 12)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Cracks and flaw"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_Main
        '
        Me.GroupBox_Main.AutoSize = True
        Me.GroupBox_Main.Controls.Add(Me.PictureBox3)
        Me.GroupBox_Main.Controls.Add(Me.Label_Memory_Usage)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox2)
        Me.GroupBox_Main.Controls.Add(Me.Label_Mouse_y)
        Me.GroupBox_Main.Controls.Add(Me.Label_Mouse_x)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_POST_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Solve_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Keywords_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Crack_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Mesh_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Model_NO)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_POST_OK)
        Me.GroupBox_Main.Controls.Add(Me.Label6)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Solve_OK)
        Me.GroupBox_Main.Controls.Add(Me.Label5)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Model_OK)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Mesh_OK)
        Me.GroupBox_Main.Controls.Add(Me.Label3)
        Me.GroupBox_Main.Controls.Add(Me.Label2)
        Me.GroupBox_Main.Controls.Add(Me.Label4)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Crack_OK)
        Me.GroupBox_Main.Controls.Add(Me.PictureBox_Keywords_OK)
        Me.GroupBox_Main.Controls.Add(Me.Label1)
        Me.GroupBox_Main.Location = New System.Drawing.Point(770, 626)
        Me.GroupBox_Main.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox_Main.Name = "GroupBox_Main"
        Me.GroupBox_Main.Size = New System.Drawing.Size(402, 107)
        Me.GroupBox_Main.TabIndex = 28
        Me.GroupBox_Main.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.InitialImage = Nothing
        Me.PictureBox3.Location = New System.Drawing.Point(314, 56)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 27)
        Me.PictureBox3.TabIndex = 48
        Me.PictureBox3.TabStop = False
        '
        'Label_Memory_Usage
        '
        Me.Label_Memory_Usage.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label_Memory_Usage.ForeColor = System.Drawing.Color.Gray
        Me.Label_Memory_Usage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Memory_Usage.Location = New System.Drawing.Point(337, 64)
        Me.Label_Memory_Usage.Name = "Label_Memory_Usage"
        Me.Label_Memory_Usage.Size = New System.Drawing.Size(52, 13)
        Me.Label_Memory_Usage.TabIndex = 47
        Me.Label_Memory_Usage.Text = "Memo"
        Me.Label_Memory_Usage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(317, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 27)
        Me.PictureBox2.TabIndex = 46
        Me.PictureBox2.TabStop = False
        '
        'Label_Mouse_y
        '
        Me.Label_Mouse_y.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label_Mouse_y.ForeColor = System.Drawing.Color.Gray
        Me.Label_Mouse_y.Location = New System.Drawing.Point(332, 33)
        Me.Label_Mouse_y.Name = "Label_Mouse_y"
        Me.Label_Mouse_y.Size = New System.Drawing.Size(63, 13)
        Me.Label_Mouse_y.TabIndex = 45
        Me.Label_Mouse_y.Text = "Mouse_y"
        Me.Label_Mouse_y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Mouse_x
        '
        Me.Label_Mouse_x.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label_Mouse_x.ForeColor = System.Drawing.Color.Gray
        Me.Label_Mouse_x.Location = New System.Drawing.Point(332, 17)
        Me.Label_Mouse_x.Name = "Label_Mouse_x"
        Me.Label_Mouse_x.Size = New System.Drawing.Size(63, 13)
        Me.Label_Mouse_x.TabIndex = 0
        Me.Label_Mouse_x.Text = "Mouse_x"
        Me.Label_Mouse_x.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_POST_NO
        '
        Me.PictureBox_POST_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_POST_NO.Image = CType(resources.GetObject("PictureBox_POST_NO.Image"), System.Drawing.Image)
        Me.PictureBox_POST_NO.InitialImage = Nothing
        Me.PictureBox_POST_NO.Location = New System.Drawing.Point(271, 66)
        Me.PictureBox_POST_NO.Name = "PictureBox_POST_NO"
        Me.PictureBox_POST_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_POST_NO.TabIndex = 44
        Me.PictureBox_POST_NO.TabStop = False
        '
        'PictureBox_Solve_NO
        '
        Me.PictureBox_Solve_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Solve_NO.Image = CType(resources.GetObject("PictureBox_Solve_NO.Image"), System.Drawing.Image)
        Me.PictureBox_Solve_NO.InitialImage = Nothing
        Me.PictureBox_Solve_NO.Location = New System.Drawing.Point(271, 39)
        Me.PictureBox_Solve_NO.Name = "PictureBox_Solve_NO"
        Me.PictureBox_Solve_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Solve_NO.TabIndex = 43
        Me.PictureBox_Solve_NO.TabStop = False
        '
        'PictureBox_Keywords_NO
        '
        Me.PictureBox_Keywords_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Keywords_NO.Image = CType(resources.GetObject("PictureBox_Keywords_NO.Image"), System.Drawing.Image)
        Me.PictureBox_Keywords_NO.InitialImage = Nothing
        Me.PictureBox_Keywords_NO.Location = New System.Drawing.Point(271, 12)
        Me.PictureBox_Keywords_NO.Name = "PictureBox_Keywords_NO"
        Me.PictureBox_Keywords_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Keywords_NO.TabIndex = 42
        Me.PictureBox_Keywords_NO.TabStop = False
        '
        'PictureBox_Crack_NO
        '
        Me.PictureBox_Crack_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Crack_NO.Image = CType(resources.GetObject("PictureBox_Crack_NO.Image"), System.Drawing.Image)
        Me.PictureBox_Crack_NO.InitialImage = Nothing
        Me.PictureBox_Crack_NO.Location = New System.Drawing.Point(122, 66)
        Me.PictureBox_Crack_NO.Name = "PictureBox_Crack_NO"
        Me.PictureBox_Crack_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Crack_NO.TabIndex = 41
        Me.PictureBox_Crack_NO.TabStop = False
        '
        'PictureBox_Mesh_NO
        '
        Me.PictureBox_Mesh_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Mesh_NO.Image = CType(resources.GetObject("PictureBox_Mesh_NO.Image"), System.Drawing.Image)
        Me.PictureBox_Mesh_NO.InitialImage = Nothing
        Me.PictureBox_Mesh_NO.Location = New System.Drawing.Point(122, 39)
        Me.PictureBox_Mesh_NO.Name = "PictureBox_Mesh_NO"
        Me.PictureBox_Mesh_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Mesh_NO.TabIndex = 40
        Me.PictureBox_Mesh_NO.TabStop = False
        '
        'PictureBox_Model_NO
        '
        Me.PictureBox_Model_NO.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Model_NO.Image = CType(resources.GetObject("PictureBox_Model_NO.Image"), System.Drawing.Image)
        Me.PictureBox_Model_NO.InitialImage = Nothing
        Me.PictureBox_Model_NO.Location = New System.Drawing.Point(122, 12)
        Me.PictureBox_Model_NO.Name = "PictureBox_Model_NO"
        Me.PictureBox_Model_NO.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Model_NO.TabIndex = 39
        Me.PictureBox_Model_NO.TabStop = False
        '
        'PictureBox_POST_OK
        '
        Me.PictureBox_POST_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_POST_OK.Image = CType(resources.GetObject("PictureBox_POST_OK.Image"), System.Drawing.Image)
        Me.PictureBox_POST_OK.InitialImage = Nothing
        Me.PictureBox_POST_OK.Location = New System.Drawing.Point(271, 66)
        Me.PictureBox_POST_OK.Name = "PictureBox_POST_OK"
        Me.PictureBox_POST_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_POST_OK.TabIndex = 38
        Me.PictureBox_POST_OK.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(159, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 12)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Post-processing"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Solve_OK
        '
        Me.PictureBox_Solve_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Solve_OK.Image = CType(resources.GetObject("PictureBox_Solve_OK.Image"), System.Drawing.Image)
        Me.PictureBox_Solve_OK.InitialImage = Nothing
        Me.PictureBox_Solve_OK.Location = New System.Drawing.Point(271, 39)
        Me.PictureBox_Solve_OK.Name = "PictureBox_Solve_OK"
        Me.PictureBox_Solve_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Solve_OK.TabIndex = 36
        Me.PictureBox_Solve_OK.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(159, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Solve ready"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Model_OK
        '
        Me.PictureBox_Model_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Model_OK.Image = CType(resources.GetObject("PictureBox_Model_OK.Image"), System.Drawing.Image)
        Me.PictureBox_Model_OK.InitialImage = Nothing
        Me.PictureBox_Model_OK.Location = New System.Drawing.Point(122, 12)
        Me.PictureBox_Model_OK.Name = "PictureBox_Model_OK"
        Me.PictureBox_Model_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Model_OK.TabIndex = 34
        Me.PictureBox_Model_OK.TabStop = False
        '
        'PictureBox_Mesh_OK
        '
        Me.PictureBox_Mesh_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox_Mesh_OK.Image = CType(resources.GetObject("PictureBox_Mesh_OK.Image"), System.Drawing.Image)
        Me.PictureBox_Mesh_OK.InitialImage = Nothing
        Me.PictureBox_Mesh_OK.Location = New System.Drawing.Point(122, 39)
        Me.PictureBox_Mesh_OK.Name = "PictureBox_Mesh_OK"
        Me.PictureBox_Mesh_OK.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox_Mesh_OK.TabIndex = 33
        Me.PictureBox_Mesh_OK.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(10, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "FEM mesh"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 8.5!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Geometric model"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 50
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 1
        '
        'OpenResultToolStripMenuItem
        '
        Me.OpenResultToolStripMenuItem.Enabled = False
        Me.OpenResultToolStripMenuItem.Image = CType(resources.GetObject("OpenResultToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenResultToolStripMenuItem.Name = "OpenResultToolStripMenuItem"
        Me.OpenResultToolStripMenuItem.Size = New System.Drawing.Size(251, 26)
        Me.OpenResultToolStripMenuItem.Text = "Open PhiPsi work directory"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1186, 737)
        Me.Controls.Add(Me.TextBox_Main)
        Me.Controls.Add(Me.SimpleOpenGlControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox_Main)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhiPsi GUI Version 1.1.0 beta"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Keywords_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Crack_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Main.ResumeLayout(False)
        Me.GroupBox_Main.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_POST_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Solve_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Keywords_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Crack_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Mesh_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Model_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_POST_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Solve_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Model_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Mesh_OK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
