''' <summary>
''' Builds support and nodal load files for a newly created project by matching the model polygon's
''' vertex and edge settings against the generated mesh nodes, then writes four text files beside
''' the project file and reads them back. Flags and loads are gathered in arrays indexed by node
''' number. Point settings act on nodes that coincide with vertex i, while line settings and
''' pressures act on nodes that lie on the edge from vertex i to the next vertex. Nothing happens
''' unless the new-project, model and mesh flags all equal 1. The two dialog helpers store or show
''' ten entries and then rerun the file writer, so the files follow the stored values.
''' </summary>
Module Module_Create_Boundary_and_Force_Files
    '=========================================================================================
    Public Sub Create_Boundary_and_Force_Files_for_New_Project(ByVal file_name) 'Ok
        '=======================================
        Dim IBOUX(50000) As Integer
        ' These node-indexed arrays run from 0 to 50000 and are used from slot 1, so Num_Node must
        ' not exceed 50000. A flag of 1 marks a supported node, and the force arrays hold summed
        ' nodal loads.
        Dim IBOUY(50000) As Integer
        Dim IFOCX(50000) As Double
        Dim IFOCY(50000) As Double
        ' All four are Double. xa1 and xa2 hold an edge's start and end points, with x in slot 1
        ' and y in slot 2, and slot 0 is unused.
        Dim x, y, xa1(2), xa2(2) As Double
        Dim GComp_x, GComp_y As Double
        ' The geometry helpers set these through their last argument, and the code treats 1 as a
        ' match.
        Dim Integer_Temp_2 As Integer
        Dim Integer_Temp_3 As Integer
        Dim Integer_Temp_4, Integer_Temp_5 As Integer
        '=======================================
        Array.Clear(IBOUX, 0, 50000)
        Array.Clear(IBOUY, 0, 50000)
        Array.Clear(IFOCX, 0, 50000)
        Array.Clear(IFOCY, 0, 50000)
        '=======================================
        Dim f_boux, f_bouy, f_focx, f_focy As String
        '=======================================
        f_boux = file_name & ".boux"
        f_bouy = file_name & ".bouy"
        f_focx = file_name & ".focx"
        f_focy = file_name & ".focy"
        '=======================================
        If Key_New_Project = 1 And Key_New_Project_Model = 1 And Key_New_Project_Mesh = 1 Then
            '================================================================================
            '一、施加边界
            If Key_New_Project_Boundary = 1 Then
                ' Vertex slots 1 to num_Model_Polygon_Vertex are scanned. A support matches nodes
                ' by point equality, and marking a node twice has no further effect.
                For i = 1 To num_Model_Polygon_Vertex
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Point_x(i) = 1 Then
                        x = Model_Polygon_Vertex(i, 1)
                        y = Model_Polygon_Vertex(i, 2)
                        ' Every node is scanned instead of stopping at the first hit, so
                        ' coincident duplicate nodes at the same vertex are all marked.
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Points_Equal(x, y, GComp_x, GComp_y, Integer_Temp_2)
                            If Integer_Temp_2 = 1 Then
                                IBOUX(j) = 1
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Point_y(i) = 1 Then
                        ' Same matching as the x support above, writing to IBOUY instead.
                        x = Model_Polygon_Vertex(i, 1)
                        y = Model_Polygon_Vertex(i, 2)
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Points_Equal(x, y, GComp_x, GComp_y, Integer_Temp_2)
                            If Integer_Temp_2 = 1 Then
                                IBOUY(j) = 1
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Line_x(i) = 1 Then
                        ' Edge i joins vertex i to vertex i+1; the last edge closes back to vertex 1.
                        If i <> num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(i + 1, 1)
                            xa2(2) = Model_Polygon_Vertex(i + 1, 2)
                        ElseIf i = num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(1, 1)
                            xa2(2) = Model_Polygon_Vertex(1, 2)
                        End If
                        '---------------------------------------------------------------------------------------------------
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            ' Every node the helper places on segment xa1 to xa2 is marked, so
                            ' nodes along the whole edge are supported in x.
                            Call Tool_Yes_Point_On_Line(GComp_x, GComp_y, xa1, xa2, Integer_Temp_3)
                            If Integer_Temp_3 = 1 Then
                                IBOUX(j) = 1
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Line_y(i) = 1 Then
                        ' Same edge as in the x case; only the target array differs.
                        If i <> num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(i + 1, 1)
                            xa2(2) = Model_Polygon_Vertex(i + 1, 2)
                        ElseIf i = num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(1, 1)
                            xa2(2) = Model_Polygon_Vertex(1, 2)
                        End If
                        '---------------------------------------------------------------------------------------------------
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Point_On_Line(GComp_x, GComp_y, xa1, xa2, Integer_Temp_3)
                            If Integer_Temp_3 = 1 Then
                                IBOUY(j) = 1
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                Next i
            End If
            '================================================================================
            '二、施加集中力
            If Key_New_Project_Force = 1 Then
                ' Loads are gathered only after every support has been marked, and point loads,
                ' pressures and supports are kept in separate arrays.
                For i = 1 To num_Model_Polygon_Vertex
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Point_Force_x(i) <> 0.0 Then
                        x = Model_Polygon_Vertex(i, 1)
                        y = Model_Polygon_Vertex(i, 2)
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Points_Equal(x, y, GComp_x, GComp_y, Integer_Temp_2)
                            If Integer_Temp_2 = 1 Then
                                ' Each load adds to what the node already holds.
                                IFOCX(j) = IFOCX(j) + Model_Polygon_Vertex_Boundary_Point_Force_x(i)
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                    If Model_Polygon_Vertex_Boundary_Point_Force_y(i) <> 0.0 Then
                        x = Model_Polygon_Vertex(i, 1)
                        y = Model_Polygon_Vertex(i, 2)
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Points_Equal(x, y, GComp_x, GComp_y, Integer_Temp_2)
                            If Integer_Temp_2 = 1 Then
                                IFOCY(j) = IFOCY(j) + Model_Polygon_Vertex_Boundary_Point_Force_y(i)
                            End If
                        Next j
                    End If
                    '--------------------------------------------------------------------------
                    'Model_Polygon_Vertex_Boundary_Pressure
                    If Model_Polygon_Vertex_Boundary_Pressure(i) <> 0.0 Then
                        ' Picks the same edge as the support branches, closing from the last
                        ' vertex back to vertex 1.
                        If i <> num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(i + 1, 1)
                            xa2(2) = Model_Polygon_Vertex(i + 1, 2)
                        ElseIf i = num_Model_Polygon_Vertex Then
                            xa1(1) = Model_Polygon_Vertex(i, 1)
                            xa1(2) = Model_Polygon_Vertex(i, 2)
                            xa2(1) = Model_Polygon_Vertex(1, 1)
                            xa2(2) = Model_Polygon_Vertex(1, 2)
                        End If
                        '--------------------------------------------------------------------------------------------
                        Dim L As Double = Math.Sqrt((xa1(1) - xa2(1)) ^ 2 + (xa1(2) - xa2(2)) ^ 2)
                        ' Because the Dim has bounds and SUM_Node has an initializer, both run
                        ' again on each pass. Each loaded edge therefore starts with fresh marks
                        ' and a count of zero.
                        Dim Integer_Temp(50000) As Integer
                        Dim SUM_Node As Integer = 0
                        Dim F_Total As Double
                        For j = 1 To Num_Node
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Point_On_Line(GComp_x, GComp_y, xa1, xa2, Integer_Temp_3)
                            If Integer_Temp_3 = 1 Then
                                SUM_Node = SUM_Node + 1
                                Integer_Temp(j) = 1
                            End If
                        Next j
                        ' The total edge load, L times the pressure, is shared among the n nodes
                        ' found on the edge: each of the n - 1 spans carries L * p / (n - 1), half
                        ' to each of its nodes. With L = 4, pressure 10 and 5 nodes, the interior
                        ' nodes get 10 and the two end nodes 5.
                        F_Total = L * Model_Polygon_Vertex_Boundary_Pressure(i) / (SUM_Node - 1)
                        ' Edge direction angle from xa1 to xa2. The load is applied along (-sin,
                        ' cos), which is the edge direction turned 90 degrees counterclockwise.
                        ' For the edge (0,0) to (4,0), alpha = 0, so a positive pressure pushes in
                        ' +y.
                        Dim Rad_alpha As Double = Math.Atan2((xa2(2) - xa1(2)), (xa2(1) - xa1(1)))
                        '--------------------------------------------------------------------------------------------
                        For j = 1 To Num_Node
                            If Integer_Temp(j) = 1 Then
                                ' Every node on the edge first gets the full span share.
                                ' Continuing the example with 5 nodes, each node gets (0, 10)
                                ' here.
                                IFOCX(j) = IFOCX(j) + F_Total * -1.0 * Math.Sin(Rad_alpha)
                                IFOCY(j) = IFOCY(j) + F_Total * +1.0 * Math.Cos(Rad_alpha)
                            End If
                        Next j
                        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
                        'Modify load for coupleing nodes pressure at vertexes
                        For j = 1 To Num_Node
                            ' Only nodes coinciding with this edge's two endpoints are adjusted in
                            ' this pass, which brings the example's end nodes from 10 back to 5.
                            GComp_x = G_X_NODES(j)
                            GComp_y = G_Y_NODES(j)
                            Call Tool_Yes_Points_Equal(xa1(1), xa1(2), GComp_x, GComp_y, Integer_Temp_4)
                            Call Tool_Yes_Points_Equal(xa2(1), xa2(2), GComp_x, GComp_y, Integer_Temp_5)
                            ' The two end nodes keep half of this edge's share, so where two
                            ' loaded edges meet, the corner holds half of each.
                            If Integer_Temp_4 = 1 Or Integer_Temp_5 = 1 Then
                                IFOCX(j) = IFOCX(j) - F_Total * -1.0 * Math.Sin(Rad_alpha) / 2.0
                                IFOCY(j) = IFOCY(j) - F_Total * +1.0 * Math.Cos(Rad_alpha) / 2.0
                            End If
                        Next j
                        '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\
                    End If
                Next i
            End If
            '================================================================================
            '删掉原有的边界或荷载文件
            If My.Computer.FileSystem.FileExists(f_boux) Then
                ' Old files are removed first so a run that finds no supports or loads still
                ' leaves empty files. FileMode.Create below would also truncate them.
                My.Computer.FileSystem.DeleteFile(f_boux)
            End If
            If My.Computer.FileSystem.FileExists(f_bouy) Then
                My.Computer.FileSystem.DeleteFile(f_bouy)
            End If
            If My.Computer.FileSystem.FileExists(f_focx) Then
                My.Computer.FileSystem.DeleteFile(f_focx)
            End If
            If My.Computer.FileSystem.FileExists(f_focy) Then
                My.Computer.FileSystem.DeleteFile(f_focy)
            End If
            '================================================================================
            '输出文件
            Dim fileobj1 As New System.IO.FileStream(f_boux, IO.FileMode.Create)
            ' The writer uses the system's default ANSI encoding.
            Dim sw1 As New System.IO.StreamWriter(fileobj1, System.Text.Encoding.Default)
            For i = 1 To Num_Node
                If IBOUX(i) = 1 Then
                    ' Str puts a leading space before non-negative numbers, so node 12 is written
                    ' as " 12".
                    sw1.WriteLine(Str(i))
                End If
            Next i
            sw1.Flush()
            ' Closing the writer also closes the stream under it.
            sw1.Close()
            fileobj1.Close()
            '--------------------------------------------------------------------------------
            Dim fileobj2 As New System.IO.FileStream(f_bouy, IO.FileMode.Create)
            Dim sw2 As New System.IO.StreamWriter(fileobj2, System.Text.Encoding.Default)
            For i = 1 To Num_Node
                If IBOUY(i) = 1 Then
                    sw2.WriteLine(Str(i))
                End If
            Next i
            sw2.Flush()
            sw2.Close()
            fileobj2.Close()
            '--------------------------------------------------------------------------------
            Dim fileobj3 As New System.IO.FileStream(f_focx, IO.FileMode.Create)
            Dim sw3 As New System.IO.StreamWriter(fileobj3, System.Text.Encoding.Default)
            For i = 1 To Num_Node
                ' Nodes whose loads sum to exactly zero get no line, including nodes where
                ' opposite loads cancel.
                If IFOCX(i) <> 0.0 Then
                    ' Each line is the node number, three spaces, then the force. Node 12 with -5
                    ' is written as " 12   -5", since Str gives a negative number no leading
                    ' space.
                    sw3.WriteLine(Str(i) & "   " & Str(IFOCX(i)))
                End If
            Next i
            sw3.Flush()
            sw3.Close()
            fileobj3.Close()
            '--------------------------------------------------------------------------------
            Dim fileobj4 As New System.IO.FileStream(f_focy, IO.FileMode.Create)
            Dim sw4 As New System.IO.StreamWriter(fileobj4, System.Text.Encoding.Default)
            For i = 1 To Num_Node
                If IFOCY(i) <> 0.0 Then
                    sw4.WriteLine(Str(i) & "   " & Str(IFOCY(i)))
                End If
            Next i
            sw4.Flush()
            sw4.Close()
            fileobj4.Close()
            '================================================================================
            If Key_Type_2D = 1 Or Key_Type_2D = 2 Then
                ' The files are read back under Data_Full_File_name, which is the file_name that
                ' both helpers below pass in. This happens only for 2D types 1 and 2.
                Call Read_Boundary_and_Force(Data_Full_File_name)
            End If
            '================================================================================
        End If
        '=======================================
    End Sub

    ''' <summary>
    ''' Load of a boundary or load dialog. Entry i stands for vertex or edge i; only the first
    ''' num_Model_Polygon_Vertex are enabled. A check box shows its stored check state and a text
    ''' box its stored number, written with Str as Create_Polygon shows coordinates. The files are
    ''' then written from the stored values, as Boundary_and_Force_Fix_Line_x_Freedom does.
    ''' </summary>
    Public Sub Show_Boundary_Entries(ByVal Entries() As Control, ByVal Values As Object)
        ' The vertex count is handed over so that entries beyond the polygon's vertices can be
        ' turned off.
        Enable_Entries(Entries, num_Model_Polygon_Vertex)
        ' Entries is zero-based and Values one-based, so Entries(i - 1) pairs with Values(i). Both
        ' must hold ten items.
        For i = 1 To 10
            If TypeOf Entries(i - 1) Is CheckBox Then
                ' The stored number is taken as a CheckState: 0 is unchecked, 1 checked and 2
                ' indeterminate.
                CType(Entries(i - 1), CheckBox).CheckState = Values(i)
            Else
                Entries(i - 1).Text = Str(Values(i))
            End If
        Next
        Create_Boundary_and_Force_Files_for_New_Project(Data_Full_File_name)
    End Sub

    ''' <summary>
    ''' Apply of a boundary or load dialog: stores all ten entries (numbers read with CDbl), closes
    ''' the dialog, redraws the model and writes the files again.
    ''' </summary>
    Public Sub Apply_Boundary_Entries(ByVal Dialog As Form, ByVal Entries() As Control, ByVal Values As Object)
        ' Entries are read in the same order that Show_Boundary_Entries fills them.
        For i = 1 To 10
            If TypeOf Entries(i - 1) Is CheckBox Then
                ' Stores the check state as 0, 1 or 2, which Show_Boundary_Entries reads back.
                Values(i) = CInt(CType(Entries(i - 1), CheckBox).CheckState)
            Else
                ' CDbl follows the current culture and throws on text that is not a number, such
                ' as an empty box. The entries before it are already stored, and the dialog stays
                ' open.
                Values(i) = CDbl(Trim(Entries(i - 1).Text))
            End If
        Next
        ' The dialog closes only after all ten values are stored.
        Dialog.Close()
        Gra.Clear(Color_BackGround)
        ' Redraws at the current module-wide zoom and pan values before the files are rewritten.
        GUI_Window_PLOT_Model(Zoom, Move_H, Move_V)
        Create_Boundary_and_Force_Files_for_New_Project(Data_Full_File_name)
    End Sub
End Module
