' Holds the GUI's shared state in module-level arrays and counters, along with the routines that
' fill that state from text files named by a base name plus an extension. Clear_Model_info resets
' everything to a default rectangular model. Read_Elements_and_Nodes or its 3D form sets Num_Node
' and the coordinate bounds, which Read_Boundary_and_Force and Read_Nodal_Disp then scan, so the
' mesh must be read first. Arrays are used from index 1 with slot 0 left idle, and their fixed
' sizes cap how many nodes, elements, cracks and points any file may supply. The remaining
' routines keep dialog controls and status pictures in step with this state.
Imports System.IO
Module Module_Public

    ''' <summary>
    ''' Cursor position in screen coordinates, taken from Cursor.Position. The return value is
    ''' nonzero on success.
    ''' </summary>
    Public Function GetCursorPos(ByRef lpPoint As Point) As Integer
        lpPoint = Cursor.Position
        ' The result is fixed at 1, the nonzero success value, because reading Cursor.Position
        ' gives no failure code to pass on.
        Return 1
    End Function

    '===========================================================================================
    '以下声明公共变量

    Public Key_GUI_Keywords_file_Yes As Integer '0 表示不存在

    Public Key_New_Project As Integer  '0 表示不存在
    Public Key_New_Project_Model As Integer      '0 表示不存在
    Public Key_New_Project_Mesh As Integer      '0 表示不存在
    Public Key_New_Project_Boundary As Integer      '0 表示不存在
    Public Key_New_Project_Force As Integer      '0 表示不存在
    Public Key_New_Project_Material As Integer      '0 表示不存在

    '这个名字跟存在硬盘的文件名有关系，好像是通过.tree转化过来，但直接读取.cont
    'File，建议不用了。只用Name_File了。

    Public Name_Control_File As String
    Public Name_File As String
    Public Name_Folder_Work As String
    Public Data_Full_File_name As String  '.tree文件全称

    Public Path_PhiPsi_GUI_bin As String

    Public Content_Keywords_file As String
    Public Name_Control_File_no_Folder As String

    Public Proc_Fortran_Kernal As Process
    Public Output_Kernal_Window As String

    Public mousepos As Point
    Public Mouse_Position_x As Integer
    Public Mouse_Position_y As Integer
    Public Memory_Usage As Double  '内存使用情况

    Public Now_Selecting As Integer    '1:选择一个点；2:选择一个线段；3:选择一个区域。
    Public CW As Integer        'PictureBox_Model的宽度。
    Public CH As Integer        'PictureBox_Model的高度。
    Public IW As Integer        'Bitmap绘图区域的宽度
    Public IH As Integer        'Bitmap绘图区域的高度

    'Model参数==========================================================================
    Public Model_Polygon_Vertex(10, 2) As Double '在GUI状态下预先限定角点最大数为10
    Public num_Model_Polygon_Vertex As Integer
    ''' <summary>
    ''' Declared without a type, so each element is an Object under the language's implicit typing.
    ''' </summary>
    Public Polygon_Currx(10) ' '是点在整个CW范围内的实时坐标，系GUI显示专用
    Public Polygon_Curry(10)             '是点在整个CH范围内的实时坐标，系GUI显示专用

    Public Area_Polygon As Double  'polygon的面积。
    Public Size_Mesh As Double

    ' '记录Bitmap_Model上的角点边界，如果为模型自动生成的，则边界最后一点
    '于第一点重合，记录实际角点个数num_of_points_polygon-1。
    Public Model_Polygon_Vertex_Boundary_Point_x(10) As Integer
    Public Model_Polygon_Vertex_Boundary_Point_y(10) As Integer


    Public Model_Polygon_Vertex_Boundary_Line_x(10) As Integer '记录鼠标与最后一个角点的x值
    Public Model_Polygon_Vertex_Boundary_Line_y(10) As Integer '记录鼠标与最后一个角点的y值
    Public Model_Polygon_Vertex_Boundary_Point_Force_x(10) As Double
    Public Model_Polygon_Vertex_Boundary_Point_Force_y(10) As Double
    Public Model_Polygon_Vertex_Boundary_Pressure(10) As Double

    'Model裂纹参数============================================================================
    Public Model_Num_Crack As Integer
    ''' <summary>
    ''' Dimensions run 0 to 5, 0 to 6 and 0 to 2; Clear_Model_info wipes the whole array by its
    ''' Length and sets Model_Num_Crack back to 0.
    ''' </summary>
    Public Model_Initial_Cracks(5, 6, 2) As Double
    ''' <summary>
    ''' Cleared with the literal count 6, which covers indices 0 to 5; resizing it means changing
    ''' that count as well.
    ''' </summary>
    Public Model_num_Points_of_initial_Crack(5) As Integer

    'Model异质体参数===========================
    Public Model_Num_Inclusion As Integer
    ''' <summary>
    ''' Clear_Model_info sets column 4 of rows 1 to 8 back to 1 after clearing, while every other
    ''' column returns to 0.
    ''' </summary>
    Public Model_Initial_Inclusion(8, 4) As Double
    Public Model_Num_Void As Integer
    Public Model_Initial_Void(8, 3) As Double

    '网格和节点参数=========================================================
    Public Num_Node As Integer
    Public Num_Elem As Integer
    ''' <summary>
    ''' Zeroed by Clear_Model_info together with the node and element counts.
    ''' </summary>
    Public num_of_Material As Integer

    ''' <summary>
    ''' Coordinates by node number, filled in nonblank-line order from index 1 by the mesh readers;
    ''' with 50000 as the upper bound a .node file may hold at most 50000 nonblank lines. G_Z_NODES
    ''' is filled only by the 3D reader.
    ''' </summary>
    Public G_X_NODES(50000) As Double
    Public G_Y_NODES(50000) As Double
    Public G_Z_NODES(50000) As Double

    '施加关键字后总体的边界范围
    Public Min_X_Coor As Double
    Public Max_X_Coor As Double
    Public Min_Y_Coor As Double
    Public Max_Y_Coor As Double
    Public Min_Z_Coor As Double
    Public Max_Z_Coor As Double

    '模型单元连接情况
    Public Elem_Node(50000, 8) As Integer

    '载荷参数================================================================
    Public Num_Bou_x As Integer  '边界个数
    Public Num_Bou_y As Integer  '边界个数
    Public Num_Bou_z As Integer  '边界个数

    ''' <summary>
    ''' Entries 1 to Num_Bou_x hold node numbers in file order; they are a list, not a flag per
    ''' node.
    ''' </summary>
    Public Bou_x(50000) As Integer
    Public Bou_y(50000) As Integer
    Public Bou_z(50000) As Integer

    Public Num_Foc_x As Integer  '力个数
    Public Num_Foc_y As Integer  '力个数
    Public Num_Foc_z As Integer  '力个数

    ''' <summary>
    ''' Indexed by node number, not by entry, so Num_Foc_x is not a bound for reading them; scan
    ''' nodes 1 to Num_Node as the readers do for the maxima.
    ''' </summary>
    Public Foc_x(50000) As Double
    Public Foc_y(50000) As Double
    Public Foc_z(50000) As Double
    ''' <summary>
    ''' Declared without a type, hence Object; the readers store the largest absolute force per
    ''' direction here and the largest of those in Max_abs_Force, while the Min_ values are only
    ''' zeroed in this module.
    ''' </summary>
    Public Max_Focx
    Public Max_Focy
    Public Max_Focz
    Public Min_Focx
    Public Min_Focy
    Public Min_Focz
    Public Max_abs_Force
    '==================================================================

    '需要处理的各个裂纹的数据点数目。
    Public Each_Cr_Poi_Num(100) As Integer
    Public Crack_Coor(100, 100, 2) As Double   '裂纹坐标参数
    Public Na_Crack_Coor(100, 2, 2) As Double  '自然裂纹坐标参数

    'POST后处理=====================================================
    '变形后的网格和节点参数=========================================================
    Public Min_X_Coor_New As Double = 0   '上一次POST分析所得的节点坐标极值。
    Public Max_X_Coor_New As Double = 0
    Public Min_Y_Coor_New As Double = 0
    Public Max_Y_Coor_New As Double = 0
    Public Min_Z_Coor_New As Double = 0
    Public Max_Z_Coor_New As Double = 0
    'POST后处理结果=================================================================
    Public G_X_NODES_New(50000) As Double
    Public G_Y_NODES_New(50000) As Double
    Public G_Z_NODES_New(50000) As Double

    ''' <summary>
    ''' Indexed by line order of the displacement file, and the deformed coordinates pair entry k
    ''' with node k, so line k of that file must belong to node k.
    ''' </summary>
    Public Disp_Nodal_X(50000) As Double   '各节点的x方向位移
    Public Disp_Nodal_Y(50000) As Double   '各节点的y方向位移
    Public Disp_Nodal_Z(50000) As Double   '各节点的z方向位移

    '各节点的Xx向应力
    Public Stress_Nodal_XX(50000) As Double
    '各节点的Yy向应力
    Public Stress_Nodal_YY(50000) As Double
    '各节点的Xy向应力
    Public Stress_Nodal_XY(50000) As Double
    '各节点的Mises应力
    Public Stress_Nodal_Mises(50000) As Double

    'POST后处理显示=================================================================
    Public num_Crack_Coor_POST As Integer
    Public Crack_Coor_POST(100, 100, 2) As Double     '后处理目前分析步裂纹坐标参数
    Public num_of_Point_Crack_Coor_POST(100) As Integer '每个裂纹的结点个数
    ''' <summary>
    ''' Each nonblank .hlcr line fills one row, its fields in columns 1 to 3; a line with more than
    ''' three fields raises IndexOutOfRangeException.
    ''' </summary>
    Public num_Hole_Coor_POST As Integer
    Public Hole_Coor_POST(100, 3) As Double
    ''' <summary>
    ''' Same layout as Hole_Coor_POST, filled from the .jzcr file.
    ''' </summary>
    Public num_Circ_Inclu_Coor As Integer
    Public Circ_Inclu_Coor(100, 3) As Double


    Public Post_Step As Integer  '后处理分析步
    Public Defor_Scale As Double  '位移放大比例因子，不可变换
    ''' <summary>
    ''' Row i comes from line i of the step's .ennd file and column k + 1 from its field k; each of
    ''' these three arrays holds 50001 by 101 Integers.
    ''' </summary>
    Public Post_Enriched_Nodes(50000, 100) As Integer        '各节点各个裂纹的富化情况。
    Public Enriched_Node_Type_Hl(50000, 100) As Integer        '各节点在各个裂纹下的富化类型(不同的裂纹类型)。
    Public Enriched_Node_Type_Incl(50000, 100) As Integer      '各个节点的异质体富化类型。

    '模型显示控制-------------------------------------------
    Public Plot_Element_num As Integer
    Public Plot_Node_num As Integer           '节点号
    Public Plot_Force As Integer              '力
    Public Plot_Boundary As Integer           '边界
    Public Plot_Enriched_Node As Integer      '富集结点
    Public Plot_Undeformed_Model As Integer    '非变形模型
    Public Plot_Coordina_Axis As Integer        '坐标轴
    Public Plot_Crack_Line As Integer           '每条裂纹一组着色
    Public Key_to_Plot_Node_Contour As Integer  '结点云图指示符


    '=========================================================================
    '以下是所有指示器数值（-1：对应状态不存在；0：对应状态存在，但未保存到当前目录下；1：当前目录下存在，且已保存）。
    Public Indicator_Model As Integer
    Public Indicator_Mesh As Integer
    Public Indicator_Crack As Integer
    Public Indicator_Keywords As Integer
    Public Indicator_Solve As Integer
    Public Indicator_Post As Integer

    Sub Clear_Model_info()
        '在打开或新建工程时清空Model信息。
        Array.Clear(Model_Polygon_Vertex, 0, Model_Polygon_Vertex.Length)   'Clear the content.
        ' Default geometry is four corners taken around a 3 by 1 rectangle: (0,0), (3,0), (3,1),
        ' (0,1), starting at row 1 because row 0 stays unused.
        num_Model_Polygon_Vertex = 4
        Model_Polygon_Vertex(1, 1) = 0
        Model_Polygon_Vertex(1, 2) = 0
        Model_Polygon_Vertex(2, 1) = 3
        Model_Polygon_Vertex(2, 2) = 0
        Model_Polygon_Vertex(3, 1) = 3
        Model_Polygon_Vertex(3, 2) = 1
        Model_Polygon_Vertex(4, 1) = 0
        Model_Polygon_Vertex(4, 2) = 1

        Mesh_Precision = 5  '初始化Model网格划分精度

        ' The literal 11 is the full length of these 0 to 10 arrays, so every slot is cleared.
        Array.Clear(Model_Polygon_Vertex_Boundary_Point_x, 0, 11)   'Clear the content.
        Array.Clear(Model_Polygon_Vertex_Boundary_Point_y, 0, 11)
        Array.Clear(Model_Polygon_Vertex_Boundary_Line_x, 0, 11)
        Array.Clear(Model_Polygon_Vertex_Boundary_Line_y, 0, 11)


        Array.Clear(Model_Polygon_Vertex_Boundary_Point_Force_x, 0, 11)
        Array.Clear(Model_Polygon_Vertex_Boundary_Point_Force_y, 0, 11)
        Array.Clear(Model_Polygon_Vertex_Boundary_Pressure, 0, 11)

        'Clear加强后处理结点========================================
        Array.Clear(Post_Enriched_Nodes, 0, Post_Enriched_Nodes.Length)
        Array.Clear(Enriched_Node_Type_Hl, 0, Enriched_Node_Type_Hl.Length)
        Array.Clear(Enriched_Node_Type_Incl, 0, Enriched_Node_Type_Incl.Length)
        Array.Clear(Crack_Coor_POST, 0, Crack_Coor_POST.Length)
        Array.Clear(Hole_Coor_POST, 0, Hole_Coor_POST.Length)
        Array.Clear(Circ_Inclu_Coor, 0, Circ_Inclu_Coor.Length)
        Model_Num_Crack = 0
        Array.Clear(Model_Initial_Cracks, 0, Model_Initial_Cracks.Length)
        Array.Clear(Model_num_Points_of_initial_Crack, 0, 6)

        Model_Num_Inclusion = 0
        Array.Clear(Model_Initial_Inclusion, 0, Model_Initial_Inclusion.Length)
        ' Must follow the Array.Clear above, which would otherwise wipe these defaults; rows 1 to
        ' 8 are the usable rows of the 0 to 8 array.
        For i = 1 To 8
            Model_Initial_Inclusion(i, 4) = 1  '默认为线弹性
        Next i
        Model_Num_Void = 0
        Array.Clear(Model_Initial_Void, 0, Model_Initial_Void.Length)

        ' Counts go to zero so the readers start numbering at 1 again.
        Num_Node = 0
        Num_Elem = 0
        num_of_Material = 0

        Num_Bou_x = 0
        Num_Bou_y = 0
        Num_Bou_z = 0
        Num_Foc_x = 0
        Num_Foc_y = 0
        Num_Foc_z = 0

        Array.Clear(G_X_NODES, 0, G_X_NODES.Length)   'Clear the content.
        Array.Clear(G_Y_NODES, 0, G_Y_NODES.Length)   'Clear the content.
        Array.Clear(G_Z_NODES, 0, G_Z_NODES.Length)

        Array.Clear(G_X_NODES_New, 0, G_X_NODES_New.Length)
        Array.Clear(G_Y_NODES_New, 0, G_Y_NODES_New.Length)
        Array.Clear(G_Z_NODES_New, 0, G_Z_NODES_New.Length)

        Array.Clear(Disp_Nodal_X, 0, Disp_Nodal_X.Length)
        Array.Clear(Disp_Nodal_Y, 0, Disp_Nodal_Y.Length)
        Array.Clear(Disp_Nodal_Z, 0, Disp_Nodal_Z.Length)


        Array.Clear(Bou_x, 0, Bou_x.Length)   'Clear the content.
        Array.Clear(Bou_y, 0, Bou_y.Length)   'Clear the content.
        Array.Clear(Bou_z, 0, Bou_z.Length)   'Clear the content.
        Array.Clear(Foc_x, 0, Foc_x.Length)   'Clear the content.
        Array.Clear(Foc_y, 0, Foc_y.Length)   'Clear the content.
        Array.Clear(Foc_z, 0, Foc_z.Length)   'Clear the content.
        Max_Focx = 0.0
        Max_Focy = 0.0
        Max_Focz = 0.0
        Min_Focx = 0.0
        Min_Focy = 0.0
        Min_Focz = 0.0
        Max_abs_Force = 0.0

        Array.Clear(Elem_Node, 0, Elem_Node.Length)   'Clear the content.


        '=================================================
        Min_X_Coor = 0.0
        Max_X_Coor = 0.0
        Min_Y_Coor = 0.0
        Max_Y_Coor = 0.0
        Min_Z_Coor = 0.0
        Max_Z_Coor = 0.0

        Min_X_Coor_New = 0.0
        Max_X_Coor_New = 0.0
        Min_Y_Coor_New = 0.0
        Max_Y_Coor_New = 0.0
        Min_Z_Coor_New = 0.0
        Max_Z_Coor_New = 0.0

    End Sub


    ''' <summary>
    ''' Deletes every file in Work_Directory whose extension is not on the keep list, and does so
    ''' only while Data_Full_File_name holds a name.
    ''' </summary>
    Sub Clear_Result_Files_of_Current_Project()

        ' DeleteFile raises when a file is in use elsewhere, and the exception leaves the loop at
        ' that file, so later files stay.
        If Data_Full_File_name <> "" Then
            Dim di As New IO.DirectoryInfo(Work_Directory)
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo
            Dim Current_FileName As String
            Dim Key_Extension_Name As String
            Dim List_Key As String
            Dim myarray() As String
            For Each fi In aryFi
                Current_FileName = Work_Directory + "\" + fi.Name
                ' Mid from position 2 skips the dot and takes at most five characters: ".focx"
                ' becomes "focx" and is kept, while ".disn_3" becomes "disn_" and is deleted.
                Key_Extension_Name = Mid(fi.Extension, 2, 5)
                ' The kept extensions include the mesh, boundary and force inputs this module
                ' reads (node, elem, boux, bouy, bouz, focx, focy, focz); step results such as
                ' .disn_ and .strn_ files do not match and are removed.
                List_Key = "apdl,boux,bouy,bouz,elem,node,focx,focy,focz,ivex,ivey,ivez,fbvl,fbiv,fbqn,eqac,bhpc,wppg"
                myarray = Split(List_Key, ",")
                ' Contains compares exactly and case-sensitively, so ".NODE" is not kept; the
                ' empty Then branch is the keep case.
                If myarray.Contains(Key_Extension_Name) Then
                Else
                    My.Computer.FileSystem.DeleteFile(Current_FileName)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the 2D mesh from the base name plus .node (x and y from each line's first two fields)
    ''' and .elem (four node numbers per line), numbering nodes and elements by nonblank-line order
    ''' from 1, and sets Num_Node, Num_Elem and the X and Y bounds.
    ''' </summary>
    Sub Read_Elements_and_Nodes(file_name)
        '读入单元和节点.MSH文件
        Dim file_text, file_node As String
        file_node = file_name & ".node"
        file_text = file_name & ".elem"
        Dim txt_line As String
        Dim str As String

        Num_Node = 0
        Using sr As TextReader = File.OpenText(file_node)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Node = Num_Node + 1

                    ' Replacing double spaces until the length stops changing leaves single
                    ' separators: "1.5    2.0" becomes "1.5  2.0", then "1.5 2.0", so Split yields
                    ' one field per value; tabs are not collapsed and stay inside a field.
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    Dim segs As String() = Split(Trim(str), " ")

                    G_X_NODES(Num_Node) = Convert.ToDouble(segs(0))
                    G_Y_NODES(Num_Node) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine
            Loop

        End Using
        ' Seeding from node 1 rather than 0 keeps the extremes tight for a mesh away from the
        ' origin: x values 2, 5, 3 give Min 2 and Max 5, where a seed of 0 would give Min 0. With
        ' an empty file Num_Node is 0, the loop does not run and the bounds take whatever node 1
        ' held.
        Max_X_Coor = G_X_NODES(1)  '系准备在下文中比较大小，因此预设之。
        Min_X_Coor = G_X_NODES(1)
        Max_Y_Coor = G_Y_NODES(1)  '系准备在下文中比较大小，因此预设之。
        Min_Y_Coor = G_Y_NODES(1)
        For i = 1 To Num_Node
            If G_X_NODES(i) > Max_X_Coor Then
                Max_X_Coor = G_X_NODES(i)
            End If
            If G_X_NODES(i) < Min_X_Coor Then
                Min_X_Coor = G_X_NODES(i)
            End If
            If G_Y_NODES(i) > Max_Y_Coor Then
                Max_Y_Coor = G_Y_NODES(i)
            End If
            If G_Y_NODES(i) < Min_Y_Coor Then
                Min_Y_Coor = G_Y_NODES(i)
            End If
        Next i

        Num_Elem = 0

        ' Elements are read after the bounds are set, and their node numbers are not checked
        ' against Num_Node.
        Using sr As TextReader = File.OpenText(file_text)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Elem = Num_Elem + 1
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    Dim segs As String() = Split(Trim(str), " ")

                    ' Fields parse as Double and are rounded into the Integer array, so "12" and
                    ' "12.0" both store node 12; extra fields are ignored and fewer than four
                    ' raise IndexOutOfRangeException.
                    Elem_Node(Num_Elem, 1) = Convert.ToDouble(segs(0))
                    Elem_Node(Num_Elem, 2) = Convert.ToDouble(segs(1))
                    Elem_Node(Num_Elem, 3) = Convert.ToDouble(segs(2))
                    Elem_Node(Num_Elem, 4) = Convert.ToDouble(segs(3))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using


    End Sub

    ''' <summary>
    ''' Same as Read_Elements_and_Nodes, with a third coordinate per node, eight node numbers per
    ''' element and Z bounds as well.
    ''' </summary>
    Sub Read_Elements_and_Nodes_3D(file_name)
        '读入单元和节点.MSH文件
        Dim file_text, file_node As String
        file_node = file_name & ".node"
        file_text = file_name & ".elem"
        Dim txt_line As String
        Dim str As String

        Num_Node = 0
        Using sr As TextReader = File.OpenText(file_node)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Node = Num_Node + 1

                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    Dim segs As String() = Split(Trim(str), " ")

                    G_X_NODES(Num_Node) = Convert.ToDouble(segs(0))
                    G_Y_NODES(Num_Node) = Convert.ToDouble(segs(1))
                    G_Z_NODES(Num_Node) = Convert.ToDouble(segs(2))
                End If
                txt_line = sr.ReadLine
            Loop

        End Using
        Max_X_Coor = G_X_NODES(1)  '系准备在下文中比较大小，因此预设之。
        Min_X_Coor = G_X_NODES(1)
        Max_Y_Coor = G_Y_NODES(1)  '系准备在下文中比较大小，因此预设之。
        Min_Y_Coor = G_Y_NODES(1)
        Max_Z_Coor = G_Z_NODES(1)
        Min_Z_Coor = G_Z_NODES(1)
        For i = 1 To Num_Node
            If G_X_NODES(i) > Max_X_Coor Then
                Max_X_Coor = G_X_NODES(i)
            End If
            If G_X_NODES(i) < Min_X_Coor Then
                Min_X_Coor = G_X_NODES(i)
            End If
            If G_Y_NODES(i) > Max_Y_Coor Then
                Max_Y_Coor = G_Y_NODES(i)
            End If
            If G_Y_NODES(i) < Min_Y_Coor Then
                Min_Y_Coor = G_Y_NODES(i)
            End If
            If G_Z_NODES(i) > Max_Z_Coor Then
                Max_Z_Coor = G_Z_NODES(i)
            End If
            If G_Z_NODES(i) < Min_Z_Coor Then
                Min_Z_Coor = G_Z_NODES(i)
            End If
        Next i

        Num_Elem = 0

        Using sr As TextReader = File.OpenText(file_text)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Elem = Num_Elem + 1
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    Dim segs As String() = Split(Trim(str), " ")

                    ' Eight fields per line are required here; a four-field line from a 2D mesh
                    ' raises IndexOutOfRangeException at segs(4).
                    Elem_Node(Num_Elem, 1) = Convert.ToDouble(segs(0))
                    Elem_Node(Num_Elem, 2) = Convert.ToDouble(segs(1))
                    Elem_Node(Num_Elem, 3) = Convert.ToDouble(segs(2))
                    Elem_Node(Num_Elem, 4) = Convert.ToDouble(segs(3))

                    Elem_Node(Num_Elem, 5) = Convert.ToDouble(segs(4))
                    Elem_Node(Num_Elem, 6) = Convert.ToDouble(segs(5))
                    Elem_Node(Num_Elem, 7) = Convert.ToDouble(segs(6))
                    Elem_Node(Num_Elem, 8) = Convert.ToDouble(segs(7))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using

    End Sub

    ''' <summary>
    ''' Boundary files hold one node number per line, stored in entry order. Force files hold "node
    ''' value" pairs, and the value is stored at that node's index. Num_Foc_x therefore counts
    ''' lines, not distinct nodes, and a repeated node keeps its last value. Foc_x and Foc_y are
    ''' cleared first, so nodes absent from the file hold no load.
    ''' </summary>
    Sub Read_Boundary_and_Force(file_name)
        '读入所有的边界节点号
        Dim file_foc_x, file_foc_y, file_bou_x, file_bou_y As String
        file_foc_x = file_name & ".focx"
        file_foc_y = file_name & ".focy"
        file_bou_x = file_name & ".boux"
        file_bou_y = file_name & ".bouy"
        Dim txt_line As String
        Dim Num_Bou As Integer
        Dim str As String
        Dim segs As String()

        Num_Bou_x = 0
        Using sr As TextReader = File.OpenText(file_bou_x)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Bou_x = Num_Bou_x + 1
                    Bou_x(Num_Bou_x) = Convert.ToDouble(Trim(txt_line))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

        Num_Bou_y = 0
        Using sr As TextReader = File.OpenText(file_bou_y)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Bou_y = Num_Bou_y + 1
                    Bou_y(Num_Bou_y) = Convert.ToDouble(Trim(txt_line))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

        Num_Foc_x = 0
        Array.Clear(Foc_x, 0, Foc_x.Length)
        Array.Clear(Foc_y, 0, Foc_y.Length)
        Using sr As TextReader = File.OpenText(file_foc_x)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    segs = Split(Trim(str), " ")

                    Num_Foc_x = Num_Foc_x + 1
                    ' Num_Bou is reused as the node index from field 0; a node number above 50000
                    ' raises IndexOutOfRangeException.
                    Num_Bou = Convert.ToDouble(segs(0))
                    Foc_x(Num_Bou) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using


        Num_Foc_y = 0
        Using sr As TextReader = File.OpenText(file_foc_y)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    segs = Split(Trim(str), " ")
                    Num_Foc_y = Num_Foc_y + 1
                    Num_Bou = Convert.ToDouble(segs(0))
                    Foc_y(Num_Bou) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using
        ' Maxima are of absolute values over nodes 1 to Num_Node, so the mesh must be read first;
        ' if it has not been, Num_Node is 0 and only node 1 counts. Example: Foc_x(3) = -5 and
        ' Foc_x(7) = 2 give Max_Focx = 5.
        Max_Focx = Math.Abs(Foc_x(1))
        Max_Focy = Math.Abs(Foc_y(1))

        For i = 1 To Num_Node
            If Math.Abs(Foc_x(i)) > Max_Focx Then
                Max_Focx = Math.Abs(Foc_x(i))
            End If
            If Math.Abs(Foc_y(i)) > Max_Focy Then
                Max_Focy = Math.Abs(Foc_y(i))
            End If
        Next i
        ' With Max_Focx 5 and Max_Focy 8, Max_abs_Force becomes 8.
        Max_abs_Force = Math.Max(Max_Focx, Max_Focy)

    End Sub

    ''' <summary>
    ''' Like Read_Boundary_and_Force with a third file each for boundaries and forces; Foc_x, Foc_y
    ''' and Foc_z are not cleared first here, so a node missing from the force files keeps its
    ''' previous value, which is zero after Clear_Model_info.
    ''' </summary>
    Sub Read_Boundary_and_Force_3D(file_name)
        '读入所有的边界节点号
        Dim file_foc_x, file_foc_y, file_foc_z, file_bou_x, file_bou_y, file_bou_z As String
        file_foc_x = file_name & ".focx"
        file_foc_y = file_name & ".focy"
        file_foc_z = file_name & ".focz"
        file_bou_x = file_name & ".boux"
        file_bou_y = file_name & ".bouy"
        file_bou_z = file_name & ".bouz"
        Dim txt_line As String
        Dim Num_Bou As Integer
        Dim str As String
        Dim segs As String()


        Num_Bou_x = 0
        Using sr As TextReader = File.OpenText(file_bou_x)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Bou_x = Num_Bou_x + 1
                    Bou_x(Num_Bou_x) = Convert.ToDouble(Trim(txt_line))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

        Num_Bou_y = 0
        Using sr As TextReader = File.OpenText(file_bou_y)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Bou_y = Num_Bou_y + 1
                    Bou_y(Num_Bou_y) = Convert.ToDouble(Trim(txt_line))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

        Num_Bou_z = 0
        Using sr As TextReader = File.OpenText(file_bou_z)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    Num_Bou_z = Num_Bou_z + 1
                    Bou_z(Num_Bou_z) = Convert.ToDouble(Trim(txt_line))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using


        Num_Foc_x = 0
        Using sr As TextReader = File.OpenText(file_foc_x)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    segs = Split(Trim(str), " ")

                    Num_Foc_x = Num_Foc_x + 1
                    Num_Bou = Convert.ToDouble(segs(0))
                    Foc_x(Num_Bou) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using


        Num_Foc_y = 0
        Using sr As TextReader = File.OpenText(file_foc_y)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    segs = Split(Trim(str), " ")

                    Num_Foc_y = Num_Foc_y + 1
                    Num_Bou = Convert.ToDouble(segs(0))
                    'get Num_Bou
                    Foc_y(Num_Bou) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using

        Num_Foc_z = 0
        Using sr As TextReader = File.OpenText(file_foc_z)
            txt_line = sr.ReadLine()
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    segs = Split(Trim(str), " ")

                    Num_Foc_z = Num_Foc_z + 1
                    Num_Bou = Convert.ToDouble(segs(0))
                    'get Num_Bou
                    Foc_z(Num_Bou) = Convert.ToDouble(segs(1))
                End If
                txt_line = sr.ReadLine()
            Loop
        End Using

        ' Seeding from node 1 and scanning 1 to Num_Node yields each direction's largest absolute
        ' force; Max_abs_Force is then the largest of the three.
        Max_Focx = Math.Abs(Foc_x(1))
        Max_Focy = Math.Abs(Foc_y(1))
        Max_Focz = Math.Abs(Foc_z(1))

        For i = 1 To Num_Node
            If Math.Abs(Foc_x(i)) > Max_Focx Then
                Max_Focx = Math.Abs(Foc_x(i))
            End If
            If Math.Abs(Foc_y(i)) > Max_Focy Then
                Max_Focy = Math.Abs(Foc_y(i))
            End If
            If Math.Abs(Foc_z(i)) > Max_Focz Then
                Max_Focz = Math.Abs(Foc_z(i))
            End If
        Next i
        Max_abs_Force = Math.Max(Math.Max(Max_Focx, Max_Focy), Max_Focz)

    End Sub


    ''' <summary>
    ''' Loads one step's displacements, builds deformed coordinates scaled by c_Defor_Scale with
    ''' their X and Y bounds, then reads whichever of the step's enrichment and crack files and the
    ''' step-free hole and inclusion files exist. Names append the step after an underscore, so step
    ''' 3 reads name.disn_3.
    ''' </summary>
    Sub Read_Nodal_Disp(file_name, c_Post_Step, c_Defor_Scale)
        Dim file_text, txt_line As String
        Dim i As Integer
        Dim str As String
        file_text = file_name & ".disn_" & c_Post_Step
        i = 0
        ' The .disn file is required: File.OpenText raises FileNotFoundException when it is
        ' missing, while each later file is checked with FileExists first.
        Using sr As TextReader = File.OpenText(file_text)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    i = i + 1
                    ' Fields here are comma-separated rather than space-separated; field 0 is not
                    ' read, and fields 1 and 2 are the x and y displacements, stored by line
                    ' order.
                    Dim segs As String() = Split(Trim(txt_line), ",")
                    Disp_Nodal_X(i) = Convert.ToDouble(segs(1))
                    Disp_Nodal_Y(i) = Convert.ToDouble(segs(2))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

        ' Example: a node at x = 2.0 with x displacement 0.001 and scale 100 moves to 2.0 + 100 ×
        ' 0.001 = 2.1; a scale of 0 reproduces the undeformed mesh.
        For i = 1 To Num_Node
            G_X_NODES_New(i) = G_X_NODES(i) + c_Defor_Scale * Disp_Nodal_X(i)
            G_Y_NODES_New(i) = G_Y_NODES(i) + c_Defor_Scale * Disp_Nodal_Y(i)
        Next
        ' Bounds of the deformed mesh are seeded from node 1 as in the mesh reader and cover only
        ' X and Y.
        Max_X_Coor_New = G_X_NODES_New(1)  '系准备在下文中比较大小，因此预设之。
        Min_X_Coor_New = G_X_NODES_New(1)
        Max_Y_Coor_New = G_Y_NODES_New(1)  '系准备在下文中比较大小，因此预设之。
        Min_Y_Coor_New = G_Y_NODES_New(1)
        For i = 1 To Num_Node
            If G_X_NODES_New(i) > Max_X_Coor_New Then
                Max_X_Coor_New = G_X_NODES_New(i)
            End If
            If G_X_NODES_New(i) < Min_X_Coor_New Then
                Min_X_Coor_New = G_X_NODES_New(i)
            End If
            If G_Y_NODES_New(i) > Max_Y_Coor_New Then
                Max_Y_Coor_New = G_Y_NODES_New(i)
            End If
            If G_Y_NODES_New(i) < Min_Y_Coor_New Then
                Min_Y_Coor_New = G_Y_NODES_New(i)
            End If
        Next i


        ' The three enrichment files share one layout: line i fills row i and field k goes to
        ' column k + 1, so a line may hold at most 100 fields. Text goes into the Integer arrays
        ' by implicit conversion, so a non-numeric field raises InvalidCastException.
        file_text = file_name & ".ennd_" & c_Post_Step
        If My.Computer.FileSystem.FileExists(file_text) Then
            ' Each file restarts its row counter, and rows past the file's last line keep their
            ' earlier values.
            i = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾

                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")
                        i = i + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Post_Enriched_Nodes(i, k + 1) = segs(k)
                        Next k

                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

        file_text = file_name & ".ennh_" & c_Post_Step
        If My.Computer.FileSystem.FileExists(file_text) Then
            i = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾

                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")
                        i = i + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Enriched_Node_Type_Hl(i, k + 1) = segs(k)
                        Next k

                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

        file_text = file_name & ".ennj_" & c_Post_Step
        If My.Computer.FileSystem.FileExists(file_text) Then
            i = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾

                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")
                        i = i + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Enriched_Node_Type_Incl(i, k + 1) = segs(k)
                        Next k

                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If


        ' Each .crax line is one crack and each field one point's x; the .cray file fills the y of
        ' the same crack and point, matched by line and field order.
        file_text = file_name & ".crax_" & c_Post_Step
        If My.Computer.FileSystem.FileExists(file_text) Then
            num_Crack_Coor_POST = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾
                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")

                        num_Crack_Coor_POST = num_Crack_Coor_POST + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Crack_Coor_POST(num_Crack_Coor_POST, k + 1, 1) = segs(k)
                        Next k

                        ' The point count is the line's field count, so a crack line of 4 fields
                        ' records 4 points.
                        num_of_Point_Crack_Coor_POST(num_Crack_Coor_POST) = segs.GetUpperBound(0) + 1
                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

        file_text = file_name & ".cray_" & c_Post_Step
        If My.Computer.FileSystem.FileExists(file_text) Then
            ' The count is rebuilt from the .cray lines, so when both files exist the y file
            ' decides the crack and point counts kept.
            num_Crack_Coor_POST = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾
                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")

                        num_Crack_Coor_POST = num_Crack_Coor_POST + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Crack_Coor_POST(num_Crack_Coor_POST, k + 1, 2) = segs(k)
                        Next k

                        num_of_Point_Crack_Coor_POST(num_Crack_Coor_POST) = segs.GetUpperBound(0) + 1
                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

        ' Hole and inclusion files carry no step suffix, so every step reads the same ones.
        file_text = file_name & ".hlcr"
        If My.Computer.FileSystem.FileExists(file_text) Then
            num_Hole_Coor_POST = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾
                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")

                        num_Hole_Coor_POST = num_Hole_Coor_POST + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Hole_Coor_POST(num_Hole_Coor_POST, k + 1) = segs(k)
                        Next k

                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

        file_text = file_name & ".jzcr"
        If My.Computer.FileSystem.FileExists(file_text) Then
            num_Circ_Inclu_Coor = 0
            Using sr As TextReader = File.OpenText(file_text)
                txt_line = sr.ReadLine
                Do While Not txt_line Is Nothing   '没有读到文件尾
                    If Trim(txt_line) <> "" Then
                        str = Trim(txt_line)
                        Dim numOld As Integer
                        Do
                            numOld = Len(str)
                            str = Replace(str, "  ", " ")
                        Loop Until Len(str) = numOld
                        Dim segs As String() = Split(Trim(str), " ")

                        num_Circ_Inclu_Coor = num_Circ_Inclu_Coor + 1
                        For k = 0 To segs.GetUpperBound(0)
                            Circ_Inclu_Coor(num_Circ_Inclu_Coor, k + 1) = segs(k)
                        Next k

                    End If
                    txt_line = sr.ReadLine
                Loop
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Reads one step's nodal stresses from name.strn_ plus the step, space-separated: fields 1 to
    ''' 4 go to XX, YY, XY and Mises by line order, field 0 is not read, and the file must exist.
    ''' </summary>
    Sub Read_Nodal_Stress(file_name, c_Post_Step, c_Defor_Scale)

        Dim file_text, txt_line As String
        Dim i As Integer
        Dim str As String
        file_text = file_name & ".strn_" & c_Post_Step
        i = 0
        Using sr As TextReader = File.OpenText(file_text)
            txt_line = sr.ReadLine
            Do While Not txt_line Is Nothing   '没有读到文件尾
                If Trim(txt_line) <> "" Then
                    str = Trim(txt_line)
                    Dim numOld As Integer
                    Do
                        numOld = Len(str)
                        str = Replace(str, "  ", " ")
                    Loop Until Len(str) = numOld
                    Dim segs As String() = Split(Trim(str), " ")

                    i = i + 1
                    ' Trimmed text is converted to Double implicitly, following the current
                    ' culture.
                    Stress_Nodal_XX(i) = Trim(segs(1))
                    Stress_Nodal_YY(i) = Trim(segs(2))
                    Stress_Nodal_XY(i) = Trim(segs(3))
                    Stress_Nodal_Mises(i) = Trim(segs(4))
                End If
                txt_line = sr.ReadLine
            Loop
        End Using

    End Sub

    ''' <summary>
    ''' Sets the NO and OK picture pair for each stage, first from the Indicator_ values and then
    ''' from whether the matching toolbar control is enabled. The second pass sets both pictures of
    ''' the model, mesh, solve, post and keywords pairs in every branch, so it decides their final
    ''' state; only the crack pair follows Indicator_Crack alone. An indicator of -1 leaves its pair
    ''' as it was in the first pass.
    ''' </summary>
    Sub Update_Status_Indicators()

        '更新进度显示指示器。
        If Indicator_Model = 0 Then
            MainForm.PictureBox_Model_NO.Visible = True
            MainForm.PictureBox_Model_OK.Visible = False
        ElseIf Indicator_Model = 1 Then
            MainForm.PictureBox_Model_NO.Visible = False
            MainForm.PictureBox_Model_OK.Visible = True
        End If
        If Indicator_Mesh = 0 Then
            MainForm.PictureBox_Mesh_NO.Visible = True
            MainForm.PictureBox_Mesh_OK.Visible = False
        ElseIf Indicator_Mesh = 1 Then
            MainForm.PictureBox_Mesh_NO.Visible = False
            MainForm.PictureBox_Mesh_OK.Visible = True
        End If
        If Indicator_Crack = 0 Then
            MainForm.PictureBox_Crack_NO.Visible = True
            MainForm.PictureBox_Crack_OK.Visible = False
        ElseIf Indicator_Crack = 1 Then
            MainForm.PictureBox_Crack_NO.Visible = False
            MainForm.PictureBox_Crack_OK.Visible = True
        End If
        If Indicator_Keywords = 0 Then
            MainForm.PictureBox_Keywords_NO.Visible = True
            MainForm.PictureBox_Keywords_OK.Visible = False
        ElseIf Indicator_Keywords = 1 Then
            MainForm.PictureBox_Keywords_NO.Visible = False
            MainForm.PictureBox_Keywords_OK.Visible = True
        End If
        If Indicator_Solve = 0 Then
            MainForm.PictureBox_Solve_NO.Visible = True
            MainForm.PictureBox_Solve_OK.Visible = False
        ElseIf Indicator_Solve = 1 Then
            MainForm.PictureBox_Solve_NO.Visible = False
            MainForm.PictureBox_Solve_OK.Visible = True
        End If
        If Indicator_Post = 0 Then
            MainForm.PictureBox_POST_NO.Visible = True
            MainForm.PictureBox_POST_OK.Visible = False
        ElseIf Indicator_Model = 1 Then
            MainForm.PictureBox_POST_NO.Visible = False
            MainForm.PictureBox_POST_OK.Visible = True
        End If

        '根据index.sam进行更新。
        If MainForm.ToolStripDropDownButton_Model.Enabled = True Then
            MainForm.PictureBox_Model_NO.Visible = False
            MainForm.PictureBox_Model_OK.Visible = True
        Else
            MainForm.PictureBox_Model_NO.Visible = True
            MainForm.PictureBox_Model_OK.Visible = False
            MainForm.PictureBox_Mesh_NO.Visible = True
            MainForm.PictureBox_Mesh_OK.Visible = False
        End If
        ' Because this block runs second, an enabled mesh plot button forces the model pair to OK
        ' even when the model button above is disabled.
        If MainForm.ToolStripButton_Plot_mesh.Enabled = True Then
            MainForm.PictureBox_Mesh_NO.Visible = False
            MainForm.PictureBox_Mesh_OK.Visible = True
            MainForm.PictureBox_Model_NO.Visible = False
            MainForm.PictureBox_Model_OK.Visible = True
        Else
            MainForm.PictureBox_Mesh_NO.Visible = True
            MainForm.PictureBox_Mesh_OK.Visible = False
        End If

        If MainForm.ToolStripButton_Solve.Enabled = True Then
            MainForm.PictureBox_Solve_NO.Visible = False
            MainForm.PictureBox_Solve_OK.Visible = True
        Else
            MainForm.PictureBox_Solve_NO.Visible = True
            MainForm.PictureBox_Solve_OK.Visible = False
        End If

        If MainForm.ToolStripButton_Plot_Deformation.Enabled = True Then
            MainForm.PictureBox_POST_NO.Visible = False
            MainForm.PictureBox_POST_OK.Visible = True
        Else
            MainForm.PictureBox_POST_NO.Visible = True
            MainForm.PictureBox_POST_OK.Visible = False
        End If

        If MainForm.ToolStripButton_List.Enabled = True Then
            MainForm.PictureBox_Keywords_NO.Visible = False
            MainForm.PictureBox_Keywords_OK.Visible = True
        Else
            MainForm.PictureBox_Keywords_NO.Visible = True
            MainForm.PictureBox_Keywords_OK.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Enables the first n entries of a dialog and greys out the rest.
    ''' </summary>
    Sub Enable_Entries(ByVal Entries() As Control, ByVal n As Integer)
        ' Entries is indexed from 0 and i from 1, so n = 2 over four entries enables entries 0 and
        ' 1; n of 0 or less disables all, and n at or above the length enables all.
        For i = 1 To Entries.Length
            Entries(i - 1).Enabled = (i <= n)
        Next
    End Sub

    ''' <summary>
    ''' Shows row i of Values (columns 1 and up) in entry i as "v1,v2,...", numbers written with Str.
    ''' </summary>
    Sub Show_Rows(ByVal Entries() As Control, ByVal Values(,) As Double)
        ' Row i feeds entry i - 1, so Values needs at least Entries.Length rows after row 0;
        ' columns run from 1 to the second dimension's upper bound, skipping column 0. Str puts a
        ' leading space before non-negative numbers, so a row of 3 and -2 shows " 3,-2".
        For i = 1 To Entries.Length
            Entries(i - 1).Text = String.Join(",", Enumerable.Range(1, Values.GetUpperBound(1)).Select(Function(k) Str(Values(i, k))))
        Next
    End Sub

    ''' <summary>
    ''' Stores entries 1 to Count into the rows of Values, their values read with Split and CDbl.
    ''' </summary>
    Sub Store_Rows(ByVal Entries() As Control, ByVal Values(,) As Double, ByVal Count As Integer)
        ' Row i is read from entry i - 1 and column k from field k - 1; CDbl accepts the leading
        ' spaces Show_Rows writes, so its text reads back. Too few fields raise
        ' IndexOutOfRangeException and a non-number raises InvalidCastException, after earlier
        ' rows are already stored. Rows above Count stay untouched, and because Values is an array
        ' the writes reach the caller's array despite ByVal.
        For i = 1 To Count
            Dim split_string() As String = Split(Trim(Entries(i - 1).Text), ",")
            For k = 1 To Values.GetUpperBound(1)
                Values(i, k) = CDbl(split_string(k - 1))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Apply of the crack, inclusion and void dialogs: marks the cracks and flaws as set, closes
    ''' the dialog, rewrites the keywords file for the solver and redraws the model.
    ''' </summary>
    Sub Apply_Cracks_and_Flaws(ByVal Dialog As Form)
        ' The indicator is set before the keywords file is written and before the redraw, so both
        ' run with Indicator_Crack already at 1.
        Indicator_Crack = 1
        Dialog.Close()
        Write_Keywords_File()
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Model(Zoom, Move_H, Move_V)
    End Sub

    ''' <summary>
    ''' Points Info, set to a document or folder, at the program the system opens it with. On Windows
    ''' the shell does that; elsewhere Mono's shell execute does not reach xdg-open, so xdg-open is
    ''' started with the path, its backslashes turned into slashes.
    ''' </summary>
    Sub Open_With_System(ByVal Info As ProcessStartInfo)
        ' Arguments is built from FileName before FileName is replaced, so the order of these two
        ' lines matters; the surrounding quotes keep a path with spaces as one argument. On other
        ' platforms Info is left unchanged.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Info.Arguments = """" & Info.FileName.Replace("\", "/") & """"
            Info.FileName = "xdg-open"
        End If
    End Sub

End Module
