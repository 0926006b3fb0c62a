''' <summary>
''' Holds a control file's settings in shared public fields and loads them into those fields and
''' into the main form's toolbar. Keywords_initialize writes -99 "not set" markers and a default
''' material row. Read_Keywords_File then reads the file named by Name_Control_File and keeps each
''' non-blank line that does not start with "%" in Input_Info. It assigns each recognised "*keyword"
''' the text of the entry after it. After parsing, Key_Type_2D and Key_Dimension pick the drawing
''' surface, and the presence of mesh and displacement files built from Work_Directory and Filename
''' decides which plot and solve buttons are enabled.
''' </summary>
Module Module_Read_Keywords_File

    '===============================================================================
    '定义变量
    '输入信息：
    Public Input_Info(0 To 1000) As String
    ''' <summary>
    ''' This counts the kept keyword and value entries in Input_Info.
    ''' </summary>
    Public num_Input_Info As Integer                      '输入数据的个数
    ''' <summary>
    ''' Joined with Work_Directory as Work_Directory\Filename to form the base name of the .elem,
    ''' .node and .disn_ files checked after parsing.
    ''' </summary>
    Public Filename As String
    Public Work_Directory As String
    Public num_Crack As Integer             '裂纹的个数
    Public num_Hole As Integer             '圆孔的个数
    Public num_Circ_Incl As Integer             '圆形夹杂的个数
    ''' <summary>
    ''' This field and f_d_Curve_node_num are not touched by Keywords_initialize, so when a later
    ''' file omits their keywords they keep the values from an earlier read.
    ''' </summary>
    Public Key_Save_f_d_Curve As Integer
    Public f_d_Curve_node_num As Integer
    Public num_Na_Crack As Integer
    ''' <summary>
    ''' A value of 3 switches the display to the OpenGL view after parsing. If Key_Type_2D is also 1
    ''' or 2, both display branches run, and this one runs second, so its settings are the ones
    ''' left.
    ''' </summary>
    Public Key_Dimension As Integer          '结构类型，2：二维
    Public Key_Analysis_Type As Integer
    ''' <summary>
    ''' Only 1 and 2 switch the display to the picture box. Any other value, 3 included, leaves the
    ''' display to the Key_Dimension test.
    ''' </summary>
    Public Key_Type_2D As Integer          '二维类型，1：平面应力；2：平面应变；3：轴对称
    Public Key_Data_Format As Integer          '数据类型
    Public Key_Contact As Integer             '接触分析
    Public Key_Gravity As Integer
    Public fric_mu_Cont As Double
    Public Key_TipEnrich As Integer                 '加密的形式
    Public Key_SIFs_Method As Integer          '应力强度因子计算的方法
    Public Key_SLOE As Integer          'Initial background stress
    Public Key_Initiation As Integer          '裂纹是否起裂
    Public Key_Propagation As Integer          '裂纹是否扩展
    Public Factor_Propagation As Double             '考虑三维裂纹到二维裂纹的调整系数
    Public Key_Force_Control As Integer          '外部激励类型，力控制，位移控制
    Public Num_Substeps As Integer
    Public CFCP As Integer
    Public Num_Frac As Integer                '外部载荷步中的数量
    Public Key_Proppant As Integer
    Public Key_Propp_Trans As Integer
    Public Key_Symm_HF As Integer
    Public Viscosity As Double              '流体的黏度
    Public Coh_Constitutive_type As Integer          '内聚力单元的类型
    Public Coh_Width_Critical1 As Double                  'Critical opening gap
    Public Coh_Width_Critical2 As Double                  'Critical opening gap
    Public Coh_f_Ultimate As Double                  '内聚力强度
    ''' <summary>
    ''' Read through CDbl and then CInt, unlike the other integer keys, so text with a decimal point
    ''' such as "1.0" is accepted here.
    ''' </summary>
    Public Coh_Tangential_Key As Integer
    Public Coh_Width_Critical1_T As Double                  'Critical opening gap
    Public Coh_Width_Critical2_T As Double                  'Critical opening gap
    Public Coh_f_Ultimate_T As Double                  '内聚力强度
    Public Inject_Crack_Num As Integer             '进行水力压裂的裂纹的数量
    ''' <summary>
    ''' Row n is filled from the "*Material_Para_n" keyword for n from 1 to 10, with fields in
    ''' columns 1 to 15. Keywords_initialize pre-fills row 1 and one entry of row 2.
    ''' </summary>
    Public Material_Para(0 To 100, 0 To 100) As Double
    Public Crack3D_Coor(0 To 500, 0 To 4, 0 To 3) As Double
    Public Inject_Q_Time(0 To 200) As Double             '注入流量的时间
    Public Inject_Q_Val(0 To 200) As Double              '注入的流量的大小
    Public Cracks_Allow_Propa(0 To 500) As Integer              '该裂纹是否允许扩展
    Public Key_Post_CS_G_Coor As Integer              '后处理坐标系
    Public Key_Post_CS_G_Disp As Integer
    Public Key_Post_CS_N_Strs As Integer
    Public Key_Post_CS_G_Strs As Integer
    Public Key_Post_S_Dof_F As Integer
    Public Key_Post_Cracked_Ele As Integer
    Public Cracks_HF_State(0 To 500) As Integer                   '裂纹是否有水力压裂
    Public Key_HF_Cont_Scheme As Integer          '当前的接触状态
    '===============================================================================

    '
    Public Sub Keywords_initialize()
        '
        '关键字默认值设置
        Work_Directory = ""
        Filename = ""
        Name_Control_File_no_Folder = ""
        Content_Keywords_file = ""
        ' Read_Keywords_File opens the file named here, and this line clears that name. The name
        ' must therefore be set after Keywords_initialize and before Read_Keywords_File, or the
        ' open fails on an empty path.
        Name_Control_File = ""
        '
        num_Crack = -99
        num_Circ_Incl = -99
        num_Hole = -99
        num_Na_Crack = -99
        Key_Dimension = -99
        Key_Analysis_Type = -99
        Key_Type_2D = -99
        Key_Data_Format = -99
        Key_Contact = -99
        Key_Gravity = 0
        fric_mu_Cont = -99
        Key_TipEnrich = -99
        Key_SIFs_Method = -99
        Key_SLOE = -99
        Key_Initiation = -99
        Key_Propagation = -99
        ' Unlike most settings, this one gets a real value, so 1.6 is used whenever the control
        ' file has no *Factor_Propagation line.
        Factor_Propagation = 1.6
        Key_Force_Control = -99
        Key_Gravity = -99
        ' Num_Substeps defaults to 1, not -99, so it is usable when the file omits it.
        Num_Substeps = 1
        CFCP = -99
        Num_Frac = -99
        Key_Proppant = -99
        Key_Propp_Trans = -99
        Key_Symm_HF = -99
        Viscosity = -99
        Coh_Constitutive_type = -99
        Coh_Width_Critical1 = -99
        Coh_Width_Critical2 = -99
        Coh_f_Ultimate = -99
        Coh_Tangential_Key = -99
        Coh_Width_Critical1_T = -99
        Coh_Width_Critical2_T = -99
        Coh_f_Ultimate_T = -99
        ' For arrays, only the first entry is reset. Other entries keep whatever an earlier file
        ' left there.
        Material_Para(1, 1) = -99
        ' Only this first element is marked. Every other element keeps what was there before.
        Crack_Coor(1, 1, 1) = -99
        Crack3D_Coor(1, 1, 1) = -99
        Inject_Crack_Num = -99
        Inject_Q_Time(1) = -99
        Inject_Q_Val(1) = -99
        Cracks_Allow_Propa(1) = -99
        Cracks_HF_State(1) = -99
        Key_Post_CS_G_Coor = -99
        Key_Post_CS_G_Disp = -99
        Key_Post_CS_N_Strs = -99
        Key_Post_CS_G_Strs = -99
        Key_Post_S_Dof_F = -99
        Key_Post_Cracked_Ele = -99
        Key_HF_Cont_Scheme = -99
        '
        Material_Para(1, 1) = 0.21 * 10 ^ 12
        Material_Para(1, 2) = 0.3
        Material_Para(1, 3) = 7900.0
        Material_Para(1, 4) = 1.0
        Material_Para(1, 5) = 10 ^ 5
        Material_Para(1, 6) = 10 ^ 5
        Material_Para(1, 7) = 10 ^ 6
        '
        Material_Para(2, 4) = 1.0
        '
    End Sub

    '===============================================================================
    '读取关键字文件
    Public Sub Read_Keywords_File()
        '
        '允许计算
        MainForm.ToolStripDropDownButton_Analysis_Settings.Enabled = True
        '
        Dim i As Integer
        ' The reading runs in two passes. The whole file is first collected into Input_Info, and
        ' only then are the entries matched to keywords, so the order of keywords in the file does
        ' not matter except where one is repeated.
        Dim Line_Text As String                 '一行的文本
        Dim Old_Len As Integer                  '原来的长度
        Dim Name_Elem_File As String
        Dim Name_Node_File As String
        Dim Name_Disp_File As String
        '
        Using Reader_Control_File As IO.TextReader = IO.File.OpenText(Name_Control_File)     '命令流的数据流
            '
            Line_Text = Reader_Control_File.ReadLine
            ' Entries are stored from index 1, and slot 0 stays unused.
            num_Input_Info = 0
            ' ReadLine returns Nothing at end of file, which ends this loop. A missing control
            ' file makes OpenText throw before any field is changed; only the toolbar button
            ' enabled above has been touched by then.
            Do Until Line_Text Is Nothing
                ' Leading and trailing spaces are trimmed first, so an indented "%" line is still
                ' treated as a comment.
                Line_Text = Trim(Line_Text)
                '去除空格
                Do
                    ' Each pass replaces pairs of spaces without overlap. For "a   b" with three
                    ' spaces, the first pass gives "a  b", the second gives "a b", and the third
                    ' changes nothing, so the length stays the same and the loop stops.
                    Old_Len = Len(Line_Text)
                    Line_Text = Replace(Line_Text, "  ", " ")
                Loop Until Len(Line_Text) = Old_Len
                ' Blank lines and lines starting with "%" are dropped, so only keywords and values
                ' are counted.
                If Line_Text <> "" Then
                    If Line_Text.Chars(0) <> "%" Then
                        ' Input_Info's upper bound is 1000, so a file with more than 1000 kept
                        ' lines makes this assignment go past the array and raise an exception.
                        num_Input_Info = num_Input_Info + 1
                        Input_Info(num_Input_Info) = Line_Text
                    End If
                End If
                Line_Text = Reader_Control_File.ReadLine
            Loop
        End Using
        '
        '首先检查输入数据是否是偶数
        If num_Input_Info Mod 2 <> 0 Then
            ' The warning is shown, but reading carries on whatever button is pressed. The loop
            ' below tests every index, not every other one, so each keyword still takes the entry
            ' right after it even when the count is odd.
            MessageBox.Show("ERROR :: Number of input keywords And its valuemust be even!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
        End If
        '
        '进行数据赋值
        For i = 1 To num_Input_Info - 1
            ' A keyword matches when its entry starts with the given text, and its value is always
            ' the next entry, so a last entry has no value and is not read as a keyword. Where one
            ' name begins another, the shorter name's branch leaves out the longer name.
            If Left(Input_Info(i), 9) = "*Filename" Then
                Filename = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 15) = "*Work_Directory" Then
                Work_Directory = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 10) = "*num_Crack" Then
                ' The string is converted implicitly to the field's type, so a value line that is
                ' not numeric raises an error and stops the read here.
                num_Crack = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 9) = "*num_Hole" Then
                num_Hole = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 14) = "*num_Circ_Incl" Then
                num_Circ_Incl = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 13) = "*num_Na_Crack" Then
                num_Na_Crack = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 14) = "*Key_Dimension" Then
                ' Like the other integer fields, this one is assigned from a string by implicit
                ' conversion, so the text "3" becomes the number 3.
                Key_Dimension = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 18) = "*Key_Analysis_Type" Then
                Key_Analysis_Type = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 12) = "*Key_Type_2D" Then
                Key_Type_2D = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 16) = "*Key_Data_Format" Then
                Key_Data_Format = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 12) = "*Key_Contact" Then
                Key_Contact = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 12) = "*Key_Gravity" Then
                Key_Gravity = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 13) = "*fric_mu_Cont" Then
                fric_mu_Cont = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 14) = "*Key_TipEnrich" Then
                Key_TipEnrich = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 16) = "*Key_SIFs_Method" Then
                Key_SIFs_Method = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 9) = "*Key_SLOE" Then
                Key_SLOE = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 15) = "*Key_Initiation" Then
                Key_Initiation = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 16) = "*Key_Propagation" Then
                Key_Propagation = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 19) = "*Factor_Propagation" Then
                ' This keyword is optional because Keywords_initialize already set 1.6. A file
                ' line replaces that default.
                Factor_Propagation = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 18) = "*Key_Force_Control" Then
                Key_Force_Control = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 12) = "*Key_Gravity" Then
                Key_Gravity = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 13) = "*Num_Substeps" Then
                ' When this keyword is absent, the default of 1 from Keywords_initialize stays in
                ' place.
                Num_Substeps = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 5) = "*CFCP" Then
                CFCP = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 9) = "*Num_Frac" Then
                Num_Frac = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 13) = "*Key_Proppant" Then
                Key_Proppant = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 19) = "*Key_HF_Cont_Scheme" Then
                Key_HF_Cont_Scheme = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 16) = "*Key_Propp_Trans" Then
                Key_Propp_Trans = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 12) = "*Key_Symm_HF" Then
                Key_Symm_HF = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 10) = "*Viscosity" Then
                Viscosity = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 19) = "*Key_Save_f_d_Curve" Then
                Key_Save_f_d_Curve = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 19) = "*f_d_Curve_node_num" Then
                f_d_Curve_node_num = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 22) = "*Coh_Constitutive_type" Then
                Coh_Constitutive_type = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 20) = "*Coh_Width_Critical1" AndAlso Left(Input_Info(i), 22) <> "*Coh_Width_Critical1_T" Then
                Coh_Width_Critical1 = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 20) = "*Coh_Width_Critical2" AndAlso Left(Input_Info(i), 22) <> "*Coh_Width_Critical2_T" Then
                Coh_Width_Critical2 = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 15) = "*Coh_f_Ultimate" AndAlso Left(Input_Info(i), 17) <> "*Coh_f_Ultimate_T" Then
                Coh_f_Ultimate = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 19) = "*Coh_Tangential_Key" Then
                ' Going through CDbl first lets the value be written as "1.0". CInt then rounds to
                ' the nearest integer, with halves going to the even neighbour.
                Coh_Tangential_Key = CInt(CDbl(Input_Info(i + 1)))
            ElseIf Left(Input_Info(i), 22) = "*Coh_Width_Critical1_T" Then
                Coh_Width_Critical1_T = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 22) = "*Coh_Width_Critical2_T" Then
                Coh_Width_Critical2_T = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 17) = "*Coh_f_Ultimate_T" Then
                Coh_f_Ultimate_T = Input_Info(i + 1)
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_1" AndAlso Left(Input_Info(i), 17) <> "*Material_Para_10" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                ' The value line must hold at least 15 comma-separated numbers; only the first 15
                ' are stored and the rest are ignored. Fields are read into columns 1 to 15, so
                ' column 0 stays unused.
                For ii = 1 To 15
                    ' All 15 columns of row 1 are replaced here, including the seven defaults
                    ' written by Keywords_initialize. A field that CDbl cannot read raises an
                    ' error and stops the load.
                    Material_Para(1, ii) = CDbl(Temp_Array(ii - 1))
                Next
                ' num_of_Material takes the row number of the last material keyword in file order,
                ' not the largest. For example, _3 followed by _2 leaves it at 2.
                num_of_Material = 1
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_2" Then
                ' Rows 2 to 9 use the same scheme as row 1. Only the target row and the value
                ' stored in num_of_Material differ.
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(2, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 2
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_3" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(3, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 3
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_4" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(4, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 4
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_5" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(5, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 5
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_6" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(6, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 6
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_7" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(7, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 7
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_8" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(8, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 8
            ElseIf Left(Input_Info(i), 16) = "*Material_Para_9" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(9, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 9
            ElseIf Left(Input_Info(i), 17) = "*Material_Para_10" Then
                Dim Temp_Array() As String
                Dim ii As Integer
                Temp_Array = Split(Input_Info(i + 1), ",")
                For ii = 1 To 15
                    Material_Para(10, ii) = CDbl(Temp_Array(ii - 1))
                Next
                num_of_Material = 10
            End If
        Next i
        '
        '二维结构
        If Key_Type_2D = 1 Or Key_Type_2D = 2 Then
            ' For a plane 2D type, the pan buttons are enabled and the six fixed-view buttons are
            ' disabled. The OpenGL control is hidden in favour of the picture box before the 2D
            ' plotting routines run.
            MainForm.ToolStripButton_Move_Left.Enabled = True
            MainForm.ToolStripButton_Move_Right.Enabled = True
            MainForm.ToolStripButton_Move_Up.Enabled = True
            MainForm.ToolStripButton_Move_Down.Enabled = True
            MainForm.ToolStripButton_Front_view.Enabled = False
            MainForm.ToolStripButton_Back_view.Enabled = False
            MainForm.ToolStripButton_Left_view.Enabled = False
            MainForm.ToolStripButton_Right_view.Enabled = False
            MainForm.ToolStripButton_Top_view.Enabled = False
            MainForm.ToolStripButton_Bottom_view.Enabled = False
            MainForm.SimpleOpenGlControl1.Visible = False
            MainForm.PictureBox1.Visible = True
            GUI_Window_PLOT_Info()
            GUI_Window_PLOT_Coor_Axis()

        End If
        '
        '三维结构
        If Key_Dimension = 3 Then
            ' The 3D branch is the mirror image of the 2D one: fixed views on, pan buttons off,
            ' and the OpenGL control shown. When neither branch applies, the toolbar and the view
            ' keep their earlier state.
            MainForm.ToolStripButton_Front_view.Enabled = True
            MainForm.ToolStripButton_Back_view.Enabled = True
            MainForm.ToolStripButton_Left_view.Enabled = True
            MainForm.ToolStripButton_Right_view.Enabled = True
            MainForm.ToolStripButton_Top_view.Enabled = True
            MainForm.ToolStripButton_Bottom_view.Enabled = True
            MainForm.ToolStripButton_Move_Left.Enabled = False
            MainForm.ToolStripButton_Move_Right.Enabled = False
            MainForm.ToolStripButton_Move_Up.Enabled = False
            MainForm.ToolStripButton_Move_Down.Enabled = False
            MainForm.SimpleOpenGlControl1.Visible = True
            MainForm.PictureBox1.Visible = False
            OpenGL_initialization()
            OpenGL_Plot_Coor_Axis()
        End If

        '
        '是否初始有单元和节点数据？？******************************************************
        '
        Data_Full_File_name = Trim(Work_Directory) + "\" + Trim(Filename)
        Name_Elem_File = Data_Full_File_name + ".elem"
        Name_Node_File = Data_Full_File_name + ".node"
        ' The mesh can be plotted only when both the .elem and .node files exist. Otherwise the
        ' button is left in its current state.
        If My.Computer.FileSystem.FileExists(Name_Elem_File) And My.Computer.FileSystem.FileExists(Name_Node_File) Then
            MainForm.ToolStripButton_Plot_mesh.Enabled = True
        Else
            ' The warning is shown, but the load is not stopped, and the mesh button keeps
            ' whatever state it had.
            MessageBox.Show("ERROR :: can not find *.elem file or *.node file!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
        End If
        '查找是否有位移数据（这个位移更新不是很及时！！）
        Post_Step = -999
        If Post_Step = -999 Then
            ' The scan does not stop at the first gap. It checks all 5000 numbers and keeps the
            ' highest one found, so if files _1, _2 and _5 exist, Post_Step ends at 5.
            For i = 1 To 5000
                Name_Disp_File = Data_Full_File_name + ".disn_" & CStr(i)
                If My.Computer.FileSystem.FileExists(Name_Disp_File) Then
                    Post_Step = i
                End If
            Next i
        End If
        ' This is rebuilt from Post_Step because the loop variable holds the last name tried, not
        ' the last one found.
        Name_Disp_File = Data_Full_File_name + ".disn_" & CStr(Post_Step)
        ' When no displacement file was found, Post_Step is still -999. The name then ends in
        ' ".disn_-999", which is looked for like any other, and the deformation button is disabled
        ' unless that file exists.
        If My.Computer.FileSystem.FileExists(Name_Disp_File) Then
            MainForm.ToolStripButton_Plot_Deformation.Enabled = True
        Else
            MainForm.ToolStripButton_Plot_Deformation.Enabled = False
        End If
        '
        '如果没有新建项目，而且分析类型获取，而且更新的名称都已知，则可以分析，允许求解
        If Key_New_Project = 0 Then
            ' -99 is the "not set" marker from Keywords_initialize, so Solve needs an analysis
            ' type plus a directory and a file name. This only enables the button; it never
            ' disables it.
            If (Key_Analysis_Type <> -99 And Work_Directory <> "" And Filename <> "") Then
                MainForm.ToolStripButton_Solve.Enabled = True
            End If
        End If
        '
    End Sub


End Module
