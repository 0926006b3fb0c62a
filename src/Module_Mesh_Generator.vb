''' <summary>
''' Meshes a four-vertex model polygon into a structured grid of quadrilaterals. The driver checks
''' the vertex count, then has the seeding routine pick a target element size from the polygon area
''' and Mesh_Precision and divide the edges into M and N points. The edges are bottom 1→2, top 4→3,
''' left 1→4 and right 2→3. The point routine blends these edge points into an M by N grid by
''' transfinite (Coons) interpolation. The driver then numbers nodes and elements into the shared
''' arrays, resets the view and redraws, reports the counts and saves.
''' </summary>
Module Module_Mesh_Generator
    ''' <summary>
    ''' Levels 1 to 10 aim at roughly 9 to 10000 elements. Any other value leaves Size_Mesh
    ''' unchanged.
    ''' </summary>
    Public Mesh_Precision As Integer
    '======================================================================================
    Public Sub Mesh_Generator_Polygon_4_Vertices() 'Ok
        '====================================================
        If num_Model_Polygon_Vertex > 4 Then
            MessageBox.Show("WARNING :: The polygon has more than 4 vertices!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If
        If num_Model_Polygon_Vertex < 4 Then
            MessageBox.Show("WARNING :: The polygon has fewer than 4 vertices!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            Exit Sub
        End If
        '====================================================
        Dim M, N As Integer
        ' Edge point arrays go up to index 1000, so M and N must stay at or below 1000.
        Dim XB(1000), YB(1000), XL(1000), YL(1000) As Double
        Dim XT(1000), YT(1000), XR(1000), YR(1000) As Double
        Call Mesh_Generator_Polygon_4_Vertices_Edges_Seeding(XB, YB, XL, YL, _
        XT, YT, XR, YR, _
        M, N)
        ' G_X(i, j): i steps along the bottom and top edges, and j steps along the left and right
        ' edges.
        Dim G_X(1000, 1000), G_Y(1000, 1000) As Double
        Call Mesh_Generator_Polygon_4_Vertices_Generate_Points(XB, YB, XL, YL, _
        XT, YT, XR, YR, _
        M, N, _
        G_X, G_Y)
        '--------------------------------------------------------------------------------------------
        Num_Node = M * N
        Dim Num_Sum_Node As Integer = 0
        ' Node number is N * (i - 1) + j, so j runs fastest. With M = 3 and N = 2, grid point (2,
        ' 1) becomes node 3.
        For i = 1 To M
            For j = 1 To N
                Num_Sum_Node = Num_Sum_Node + 1
                G_X_NODES(Num_Sum_Node) = G_X(i, j)
                G_Y_NODES(Num_Sum_Node) = G_Y(i, j)
            Next j
        Next i
        '--------------------------------------------------------------------------------------------
        Num_Elem = (M - 1) * (N - 1)
        Dim Sum_Num_Elem As Integer = 0
        For i = 1 To M - 1
            For j = 1 To N - 1
                Sum_Num_Elem = Sum_Num_Elem + 1
                ' Corners go (i, j), (i+1, j), (i+1, j+1), (i, j+1). With M = 3 and N = 2, element
                ' 1 is 1, 3, 4, 2 and element 2 is 3, 5, 6, 4.
                Elem_Node(Sum_Num_Elem, 1) = N * (i - 1) + j
                Elem_Node(Sum_Num_Elem, 2) = N * i + j
                Elem_Node(Sum_Num_Elem, 3) = N * i + j + 1
                Elem_Node(Sum_Num_Elem, 4) = N * (i - 1) + j + 1
            Next j
        Next i
        '--------------------------------------------------------------------------------------------
        Zoom = 0 : Move_H = 0 : Move_V = 0
        Gra.Clear(Color_BackGround)
        ' The mesh is drawn only for 2D types 1 and 2, but it is saved for every type.
        If Key_Type_2D = 1 Or Key_Type_2D = 2 Then
            Call GUI_Window_PLOT_Mesh(Zoom, Move_H, Move_V)
        End If
        '--------------------------------------------------------------------------------------------
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf _
        & "Number of generated elements is" & Str(Num_Elem) & "."
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf _
        & "Number of generated nodes is" & Str(Num_Node) & "."
        Call Save_Elements_and_Nodes(Data_Full_File_name)
    End Sub
    '--------------------------------------------------------------------------------------
    Public Sub Mesh_Generator_Polygon_4_Vertices_Edges_Seeding(ByRef XB() As Double, ByRef YB() As Double, ByRef XL() As Double, ByRef YL() As Double, _
    ByRef XT() As Double, ByRef YT() As Double, ByRef XR() As Double, ByRef YR() As Double, ByRef M As Integer, ByRef N As Integer)
        '#######################################################################################################
        If Mesh_Precision = 1 Then
            ' This is the side of a square holding 1/9 of the area, giving about 9 elements. For
            ' example, an area of 100 at level 4 gives size 1.
            Size_Mesh = Math.Sqrt(Area_Polygon / 9)
        ElseIf Mesh_Precision = 2 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 25)
        ElseIf Mesh_Precision = 3 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 49)
        ElseIf Mesh_Precision = 4 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 100)
        ElseIf Mesh_Precision = 5 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 200)
        ElseIf Mesh_Precision = 6 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 500)
        ElseIf Mesh_Precision = 7 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 1000)
        ElseIf Mesh_Precision = 8 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 2000)
        ElseIf Mesh_Precision = 9 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 5000)
        ElseIf Mesh_Precision = 10 Then
            Size_Mesh = Math.Sqrt(Area_Polygon / 10000)
        End If
        '*************************************************
        'Divide edges equally
        Dim X1, Y1, X2, Y2, L As Double
        Dim xL_Temp(1000, 2) As Double
        '==============================================================================================                        
        '!BottomEdge
        X1 = Model_Polygon_Vertex(1, 1) : Y1 = Model_Polygon_Vertex(1, 2)
        X2 = Model_Polygon_Vertex(2, 1) : Y2 = Model_Polygon_Vertex(2, 2)
        '-------------------------------------------------------------------
        L = Math.Sqrt((X1 - X2) ^ 2 + (Y1 - Y2) ^ 2)
        '-------------------------------------------------------------------
        Dim M1 As Integer
        ' The Double-to-Integer assignment rounds to nearest, with halves going to even. With L =
        ' 10 and size 1, M = 10. The floor of 2 keeps at least one segment.
        M1 = L / Size_Mesh
        If M1 <= 2 Then M1 = 2
        M = M1
        '-------------------------------------------------------------------
        Call Tool_Equal_Division_Points(X1, Y1, X2, Y2, M - 1, xL_Temp)
        Dim i As Integer
        For i = 1 To M
            XB(i) = xL_Temp(i, 1)
            YB(i) = xL_Temp(i, 2)
        Next i
        '==============================================================================================                        
        '!TopEdge
        X1 = Model_Polygon_Vertex(4, 1) : Y1 = Model_Polygon_Vertex(4, 2)
        ' The top edge runs 4→3, parallel in sense to the bottom edge 1→2, and reuses M so that
        ' points i on both edges pair up.
        X2 = Model_Polygon_Vertex(3, 1) : Y2 = Model_Polygon_Vertex(3, 2)
        '-------------------------------------------------------------------
        L = Math.Sqrt((X1 - X2) ^ 2 + (Y1 - Y2) ^ 2)
        Call Tool_Equal_Division_Points(X1, Y1, X2, Y2, M - 1, xL_Temp)
        Dim j As Integer
        For i = 1 To M
            XT(i) = xL_Temp(i, 1)
            YT(i) = xL_Temp(i, 2)
        Next i
        '==============================================================================================                        
        '!LeftEdge
        X1 = Model_Polygon_Vertex(1, 1) : Y1 = Model_Polygon_Vertex(1, 2)
        X2 = Model_Polygon_Vertex(4, 1) : Y2 = Model_Polygon_Vertex(4, 2)
        '-------------------------------------------------------------------
        L = Math.Sqrt((X1 - X2) ^ 2 + (Y1 - Y2) ^ 2)
        '-------------------------------------------------------------------
        Dim N1 As Integer
        ' N is derived from the left edge in the same way, and the right edge reuses it.
        N1 = L / Size_Mesh
        If N1 <= 2 Then N1 = 2
        N = N1
        '-------------------------------------------------------------------
        Call Tool_Equal_Division_Points(X1, Y1, X2, Y2, N - 1, xL_Temp)
        For j = 1 To N
            XL(j) = xL_Temp(j, 1)
            YL(j) = xL_Temp(j, 2)
        Next j
        '==============================================================================================                        
        '!RightEdge
        X1 = Model_Polygon_Vertex(2, 1) : Y1 = Model_Polygon_Vertex(2, 2)
        X2 = Model_Polygon_Vertex(3, 1) : Y2 = Model_Polygon_Vertex(3, 2)
        Call Tool_Equal_Division_Points(X1, Y1, X2, Y2, N - 1, xL_Temp)
        For j = 1 To N
            XR(j) = xL_Temp(j, 1)
            YR(j) = xL_Temp(j, 2)
        Next j
        '************************************************
    End Sub
    '--------------------------------------------------------------------------------------
    Public Sub Mesh_Generator_Polygon_4_Vertices_Generate_Points(ByRef XB() As Double, ByRef YB() As Double, ByRef XL() As Double, ByRef YL() As Double, _
    ByRef XT() As Double, ByRef YT() As Double, ByRef XR() As Double, ByRef YR() As Double, ByRef M As Integer, ByRef N As Integer, _
    ByRef X(,) As Double, ByRef Y(,) As Double)
        'This proc generates the X and Y coordinates of the points in a quad
        Dim K As Integer
        K = 1000
        Dim i, j As Integer
        Dim G_MU(K), G_NIU(K) As Double
        ' μ = (i - 1)/(M - 1), with both ends set exactly. For M = 5 this gives 0, 0.25, 0.5,
        ' 0.75, 1.
        G_MU(1) = 0.0
        G_MU(M) = 1.0
        For i = 2 To M - 1
            G_MU(i) = (i - 1) / (M - 1)
        Next i
        G_NIU(1) = 0.0
        G_NIU(N) = 1.0
        For j = 2 To N - 1
            G_NIU(j) = (j - 1) / (N - 1)
        Next j
        Dim Niu As Double
        Dim Mu As Double
        For j = 1 To N
            Niu = G_NIU(j)
            For i = 1 To M
                Mu = G_MU(i)
                ' Coons patch: the two edge blends are added, then the bilinear blend of the four
                ' corners is subtracted. At μ = 0, ν = 0 the result reduces to XL(1) + XB(1) -
                ' XB(1) = XL(1), which is vertex 1.
                X(i, j) = (1 - Mu) * XL(j) + Mu * XR(j) + (1 - Niu) * XB(i) + Niu * XT(i) - (1 - Mu) * (1 - Niu) * XB(1) - _
                (1 - Mu) * (Niu) * XT(1) - (Mu) * (1 - Niu) * XB(M) - (Mu) * (Niu) * XT(M)
                Y(i, j) = (1 - Mu) * YL(j) + Mu * YR(j) + (1 - Niu) * YB(i) + Niu * YT(i) - (1 - Mu) * (1 - Niu) * YB(1) - _
                (1 - Mu) * (Niu) * YT(1) - (Mu) * (1 - Niu) * YB(M) - (Mu) * (Niu) * YT(M)
            Next i
        Next j
    End Sub
End Module
