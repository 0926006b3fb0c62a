' Geometry helpers for a 2D mesh of four-node quadrilateral elements: vertex coincidence checking,
' segment division, polygon area, point-on-segment and point-in-polygon tests, and locating a
' point in the mesh. Tool_Cal_Ele_Num_by_Coors finds the element holding a point by bounding-box
' filtering, then runs Tool_Yes_In_Poly and Tool_Yes_On_Poly on the element's closed outline.
' Cal_KesiYita_by_Coor then maps a point to an element's local coordinates by minimising a squared
' residual with Slove_NOLE_Gradient_Method, which calls FS for value and gradient. Mesh routines
' read the globals G_X_NODES, G_Y_NODES, Elem_Node and Num_Elem, and arrays are used from index 1.
Imports System.Drawing.Drawing2D
Imports System.Math

Module Module_Tools


    '****************************************************************************
    '===============================检查建模多边形的合理性=========================
    Public Sub Tool_Check_Polygon(ByRef Return_Value As Integer)
        ' Starts at 1 and becomes -1 on the first pair closer than 1E-20; every ordered pair is
        ' compared, so each pair is checked twice, and the sub exits after one warning.
        Return_Value = 1

        Dim current_num, another_num As Integer
        Dim x_current, y_current As Double
        Dim x_another, y_another As Double
        Dim distance_vertex As Double
        Dim warningchar As String

        For current_num = 1 To num_Model_Polygon_Vertex
            x_current = Model_Polygon_Vertex(current_num, 1)
            y_current = Model_Polygon_Vertex(current_num, 2)
            For another_num = 1 To num_Model_Polygon_Vertex
                x_another = Model_Polygon_Vertex(another_num, 1)
                y_another = Model_Polygon_Vertex(another_num, 2)

                If another_num <> current_num Then
                    distance_vertex = (x_another - x_current) ^ 2 + (y_another - y_current) ^ 2
                    distance_vertex = Sqrt(distance_vertex)
                    warningchar = "WARNING :: Vertex " + Str(current_num) + " and vertex " + Str(another_num) + " coincide with each other!"
                    If distance_vertex <= 1.0E-20 Then
                        Return_Value = -1
                        MessageBox.Show(warningchar, "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
                        Exit Sub
                    End If
                End If
            Next another_num
        Next current_num

    End Sub

    '****************************************************************************
    '===============================求两点连线内分点==============================
    '================================自动分割线段成份================================
    Public Sub Tool_Equal_Division_Points(ByRef a_x As Double, ByRef a_y As Double, ByRef b_x As Double, ByRef b_y As Double, ByRef Num_Div As Integer, ByRef Div_Points(,) As Double)

        ' Writes Num_Div+1 rows (a, the Num_Div-1 interior points, then b), so Div_Points needs
        ' that many rows. Example: a=(0,0), b=(3,6), Num_Div=3 gives (0,0), (1,2), (2,4), (3,6).
        Div_Points(1, 1) = a_x
        Div_Points(1, 2) = a_y
        Dim N As Integer = 1
        Dim i As Integer
        For i = 1 To Num_Div - 1
            N = N + 1
            Div_Points(N, 1) = (i * b_x + (Num_Div - i) * a_x) / Num_Div
            Div_Points(N, 2) = (i * b_y + (Num_Div - i) * a_y) / Num_Div
        Next
        N = N + 1
        Div_Points(N, 1) = b_x
        Div_Points(N, 2) = b_y

    End Sub

    '****************************************************************************
    '==============================求多边形面积=====================================
    Public Sub Tool_Area_Polygon(ByRef x() As Double, ByRef y() As Double, ByVal Num_Vertices As Integer, ByRef Area As Double)

        If Num_Vertices <= 2 Then
            Area = 0
        End If

        ' Signed area: positive for counterclockwise vertices, negative for clockwise.
        If Num_Vertices = 3 Then
            Area = 0.5 * ((x(2) - x(1)) * (y(3) - y(1)) - (x(3) - x(1)) * (y(2) - y(1)))
        End If

        If Num_Vertices >= 4 Then
            Dim A As Double
            Dim i As Integer
            ' Shoelace sum of x(i)*(y(i+1)-y(i-1)) with wrapping indices, the first and last
            ' vertices handled here. Unit square (0,0),(1,0),(1,1),(0,1): 0 + 0 + 1 + 1 = 2, so
            ' Area = 1.
            A = x(1) * (y(2) - y(Num_Vertices)) + x(Num_Vertices) * (y(1) - y(Num_Vertices - 1))
            For i = 2 To Num_Vertices - 1
                A = A + x(i) * (y(i + 1) - y(i - 1))
            Next
            Area = 0.5 * A
        End If

    End Sub

    '****************************************************************************
    '==============================判断两点是否重合，重合则Yes_Equal=1==============
    Public Sub Tool_Yes_Points_Equal(ByRef A_x As Double, ByRef A_y As Double, ByRef B_x As Double, ByRef B_y As Double _
                                     , ByRef Yes_Equal As Integer)

        Yes_Equal = 0
        ' Absolute tolerance of 1E-10 per coordinate, independent of model size.
        If Abs(A_x - B_x) < 0.0000000001 And Abs(A_y - B_y) < 0.0000000001 Then
            Yes_Equal = 1
        End If

    End Sub

    '******************************************************************************
    '=========判断一个点（x,y）      是否在线上=========================================
    Public Sub Tool_Yes_Point_On_Line(ByRef x As Double, ByRef y As Double, ByRef A() As Double, ByRef B() As Double _
                                      , ByRef Yes_On As Integer)
        Yes_On = 0

        Dim Line_Length, Dist1, Dist2 As Double
        ' P lies on segment AB, endpoints included, exactly when |AP|+|PB| = |AB|; with the
        ' absolute 1E-6 tolerance, the accepted distance off the line is largest near the
        ' segment's middle.
        Line_Length = Sqrt((A(1) - B(1)) ^ 2 + (A(2) - B(2)) ^ 2)
        Dist1 = Sqrt((A(1) - x) ^ 2 + (A(2) - y) ^ 2)
        Dist2 = Sqrt((B(1) - x) ^ 2 + (B(2) - y) ^ 2)
        If Abs(Dist1 + Dist2 - Line_Length) < 0.000001 Then
            Yes_On = 1
        End If

    End Sub

    '****************************************************************************
    '=========根据一个点的坐标计算点所在的单元编号=================================
    'c_elem            计算的(x,y)点对应的单元编号
    Public Sub Tool_Cal_Ele_Num_by_Coors(ByRef x As Double, ByRef y As Double, ByRef OUT_Elem As Integer)

        Dim k, n, jj As Integer
        Dim x_big, x_small, y_big, y_small As Double
        Dim Left_Down_Global_Elem(100) As Integer

        '-----------自动计算-------------------
        Dim x_elem_temp(5), y_elem_temp(5) As Double
        Dim Yes_In, Yes_On As Integer

        '=========1.象限搜索,搜索出待比较单元============
        n = 0
        ' Pass 1 keeps each element whose axis-aligned box around its four nodes contains the
        ' point, boundary included, leaving few elements for the exact test below.
        For k = 1 To Num_Elem
            x_big = G_X_NODES(Elem_Node(k, 1))
            x_small = G_X_NODES(Elem_Node(k, 1))
            y_big = G_Y_NODES(Elem_Node(k, 1))
            y_small = G_Y_NODES(Elem_Node(k, 1))
            For jj = 2 To 4
                If G_X_NODES(Elem_Node(k, jj)) > x_big Then
                    x_big = G_X_NODES(Elem_Node(k, jj))
                End If
                If G_X_NODES(Elem_Node(k, jj)) < x_small Then
                    x_small = G_X_NODES(Elem_Node(k, jj))
                End If
                If G_Y_NODES(Elem_Node(k, jj)) > y_big Then
                    y_big = G_Y_NODES(Elem_Node(k, jj))
                End If
                If G_Y_NODES(Elem_Node(k, jj)) < y_small Then
                    y_small = G_Y_NODES(Elem_Node(k, jj))
                End If
            Next
            If x <= x_big And x >= x_small And y <= y_big And y >= y_small Then
                n = n + 1
                Left_Down_Global_Elem(n) = k
            End If
        Next

        '===3.判断点是否在单元内,在刚退出===============================
        '=             或在单元上，在刚退出============================================
        For k = 1 To n
            ' Repeats node 1 as the fifth point to close the outline, which Tool_Yes_In_Poly and
            ' Tool_Yes_On_Poly need with npol = 5.
            x_elem_temp(1) = G_X_NODES(Elem_Node(Left_Down_Global_Elem(k), 1))
            x_elem_temp(2) = G_X_NODES(Elem_Node(Left_Down_Global_Elem(k), 2))
            x_elem_temp(3) = G_X_NODES(Elem_Node(Left_Down_Global_Elem(k), 3))
            x_elem_temp(4) = G_X_NODES(Elem_Node(Left_Down_Global_Elem(k), 4))
            x_elem_temp(5) = G_X_NODES(Elem_Node(Left_Down_Global_Elem(k), 1))
            y_elem_temp(1) = G_Y_NODES(Elem_Node(Left_Down_Global_Elem(k), 1))
            y_elem_temp(2) = G_Y_NODES(Elem_Node(Left_Down_Global_Elem(k), 2))
            y_elem_temp(3) = G_Y_NODES(Elem_Node(Left_Down_Global_Elem(k), 3))
            y_elem_temp(4) = G_Y_NODES(Elem_Node(Left_Down_Global_Elem(k), 4))
            y_elem_temp(5) = G_Y_NODES(Elem_Node(Left_Down_Global_Elem(k), 1))
            Call Tool_Yes_In_Poly(x, y, x_elem_temp, y_elem_temp, 5, Yes_In)
            Call Tool_Yes_On_Poly(x, y, x_elem_temp, y_elem_temp, 5, Yes_On)
            ' A point on a shared edge gets the first candidate in element order; if nothing
            ' matches, OUT_Elem keeps the value the caller passed in.
            If Yes_In = 1 Or Yes_On = 1 Then
                OUT_Elem = Left_Down_Global_Elem(k)
                Exit For
            End If
        Next k

    End Sub

    '****************************************************************************
    '=========根据一个点的坐标计算点所在单元的kesi、yita坐标======
    'Point(2)      Point点坐标
    'c_elem        计算的(x,y)点对应的单元编号
    '=============================================================
    Public Sub Cal_KesiYita_by_Coor(ByRef Point() As Double, ByRef c_elem As Integer, ByRef Kesi As Double, ByRef Yita As Double)


        Dim x1, x2, x3, x4, y1, y2, y3, y4 As Double
        Dim a1, a2, a3, a4, b1, b2, b3, b4 As Double
        Dim Xk(2), X(2) As Double
        Dim L As Integer

        '=============1.取出待搜索的单元的四个节点坐标==========================================
        x1 = G_X_NODES(Elem_Node(c_elem, 1))
        x2 = G_X_NODES(Elem_Node(c_elem, 2))
        x3 = G_X_NODES(Elem_Node(c_elem, 3))
        x4 = G_X_NODES(Elem_Node(c_elem, 4))
        y1 = G_Y_NODES(Elem_Node(c_elem, 1))
        y2 = G_Y_NODES(Elem_Node(c_elem, 2))
        y3 = G_Y_NODES(Elem_Node(c_elem, 3))
        y4 = G_Y_NODES(Elem_Node(c_elem, 4))

        '=========求解系数=============================
        a1 = 1 / 4 * (-x1 + x2 + x3 - x4)
        a2 = 1 / 4 * (x1 - x2 + x3 - x4)
        a3 = 1 / 4 * (-x1 - x2 + x3 + x4)
        a4 = 1 / 4 * (x1 + x2 + x3 + x4)

        b1 = 1 / 4 * (-y1 + y2 + y3 - y4)
        b2 = 1 / 4 * (y1 - y2 + y3 - y4)
        b3 = 1 / 4 * (-y1 - y2 + y3 + y4)
        b4 = 1 / 4 * (y1 + y2 + y3 + y4)

        '==============================第2步：求kesi、yita坐标=========================================
        Xk(1) = 0
        Xk(2) = 0
        Dim Tolerance As Double
        Tolerance = 0.000000001
        Call Slove_NOLE_Gradient_Method(2, Tolerance, Xk, X, L, a1, a2, a3, a4, b1, b2, b3, b4, Point)
        Kesi = Xk(1)
        Yita = Xk(2)

    End Sub

    '*******************************************************************************************
    '===================一个函数的n维无约束极值问题的梯度法求解子程序=========================
    'N=未知数的个数，预先给定
    'EPS=精度要求，预先给定
    'X=输入时，存放问题的初始点，返回时存放近似极小点
    'Y=存储梯度
    'L=极小点的迭代次数
    'Point 目标点坐标
    Public Sub Slove_NOLE_Gradient_Method(ByRef N As Integer, ByRef EPS As Double, ByRef X() As Double, ByRef Y() As Double,
                                          ByRef L As Integer, ByRef a1 As Double, ByRef a2 As Double,
                                          ByRef a3 As Double, ByRef a4 As Double, ByRef b1 As Double, ByRef b2 As Double,
                                          ByRef b3 As Double, ByRef b4 As Double, ByRef Point() As Double)

        Dim T1, T2, F, t As Double
        Dim k, i, j As Integer
        ' L drops from 500 once per step taken while F >= EPS, so at most 499 steps run and the
        ' 600-pass bound is never reached; on exit L is 500 minus the steps taken after
        ' convergence, 0 when the budget ran out, or -1 when the gradient vanished.
        L = 500
        For k = 1 To 600
            Call FS(X, N, F, Y, a1, a2, a3, a4, b1, b2, b3, b4, Point)
            If F >= EPS Then
                L = L - 1
                If L = 0 Then
                    Exit For
                End If
                T1 = 0
                For j = 1 To N
                    T1 = T1 + Y(j) * Y(j)
                Next
                ' T1+1 rounds to 1 only when the squared gradient norm is below roughly 1E-16,
                ' where dividing by T1 would give a huge or infinite step.
                T2 = T1 + 1
                If T2 = 1 Then
                    L = -1
                    Exit For
                End If
                ' Step F/|grad|^2 is where the linear model F - t*|grad|^2 reaches zero. For the
                ' unit square element and Point (0.75,0.5), Kesi goes 0, 0.25, 0.375, halving the
                ' residual toward the exact 0.5.
                t = F / T1
                For i = 1 To N
                    X(i) = X(i) - t * Y(i)
                Next
            Else
                Exit For
            End If
        Next
    End Sub

    Public Sub FS(ByRef X() As Double, ByRef N As Integer, ByRef F As Double, ByRef Y() As Double, _
                   ByRef a1 As Double, ByRef a2 As Double, ByRef a3 As Double, _
                   ByRef a4 As Double, ByRef b1 As Double, ByRef b2 As Double, _
                   ByRef b3 As Double, ByRef b4 As Double, ByRef Point() As Double)

        Dim f1, f2, L1, L2 As Double
        ' f1 and f2 are the offsets of the mapped point from Point; F is their squared sum and Y
        ' its gradient, using dx/dKesi = a1 + a2*Yita and dx/dYita = a3 + a2*Kesi (same for y with
        ' b).
        f1 = a4 + a3 * X(2) + a1 * X(1) + a2 * X(1) * X(2) - Point(1)
        f2 = b4 + b3 * X(2) + b1 * X(1) + b2 * X(1) * X(2) - Point(2)
        F = f1 * f1 + f2 * f2

        L1 = a1 + a2 * X(2)
        L2 = b1 + b2 * X(2)
        Y(1) = 2 * (f1 * L1 + f2 * L2)
        L1 = a3 + a2 * X(1)
        L2 = b3 + b2 * X(1)
        Y(2) = 2 * (f1 * L1 + f2 * L2)
    End Sub


    '****************************************************************************
    '=========判断一个点（x,y）      是否在多边形之内，在则Yes_INOUT=1=============
    '          xpol,ypol  分别是数组，各点坐标  
    '          npol       是顶点个数
    'The x,ypol values define the sides of the polygons．
    'High Performance Computing I
    Public Sub Tool_Yes_In_Poly(ByRef x As Double, ByRef y As Double, ByRef xpol() As Double, ByRef ypol() As Double _
                                , ByRef npol As Integer, ByRef Yes_INOUT As Integer)
        Yes_INOUT = 0

        Dim xmin, xmax, ymin, ymax As Double
        ' The bounding box of all npol points gives a quick reject that returns 0 without the edge
        ' loop.
        xmin = xpol(1)
        xmax = xpol(1)
        ymin = ypol(1)
        ymax = ypol(1)
        Dim i, j As Integer
        For i = 2 To npol
            If xpol(i) > xmax Then
                xmax = xpol(i)
            End If
            If xpol(i) < xmin Then
                xmin = xpol(i)
            End If
            If ypol(i) > ymax Then
                ymax = ypol(i)
            End If
            If ypol(i) < ymin Then
                ymin = ypol(i)
            End If
        Next i

        If x > xmax Or x < xmin Or y > ymax Or y < ymin Then
            Exit Sub
        End If

        ' Even-odd ray casting over edges (npol-1,1), (1,2), ..., (npol-2,npol-1): point npol is
        ' left out, so the list must end with a copy of the first point. Each edge crossed by the
        ' rightward ray from (x,y) flips Yes_INOUT.
        j = npol - 1
        For i = 1 To npol - 1
            ' The half-open y test skips horizontal edges and counts a vertex once. And does not
            ' short-circuit, so the division still runs for horizontal edges, giving Infinity or
            ' NaN rather than an error, and the result stays False. Points exactly on an edge may
            ' fall either way, hence callers also use Tool_Yes_On_Poly.
            If ((ypol(i) > y) <> (ypol(j) > y)) And (x < (xpol(j) - xpol(i)) * (y - ypol(i)) / (ypol(j) - ypol(i)) + xpol(i)) Then
                If Yes_INOUT = 0 Then
                    Yes_INOUT = 1
                ElseIf Yes_INOUT = 1 Then
                    Yes_INOUT = 0
                End If
            End If
            j = i
        Next i

    End Sub

    '****************************************************************************
    '=========判断一个点（x,y）      是否在多边形各边上，在则Yes_ONOUT=1===========
    '          xpol,ypol  分别是数组，各点坐标  
    '          npol       是顶点个数
    'The x,ypol values define the sides of the polygons．
    Public Sub Tool_Yes_On_Poly(ByRef x As Double, ByRef y As Double, ByRef xpol() As Double, ByRef ypol() As Double _
                                , ByRef npol As Integer, ByRef Yes_ONOUT As Integer)
        Dim A(2), B(2) As Double

        Yes_ONOUT = 0

        Dim i, Yes_On As Integer
        ' Tests segments i to i+1, so the closing edge is covered only when the last point repeats
        ' the first; stops at the first edge containing the point.
        For i = 1 To npol - 1
            A(1) = xpol(i)
            A(2) = ypol(i)
            B(1) = xpol(i + 1)
            B(2) = ypol(i + 1)
            Call Tool_Yes_Point_On_Line(x, y, A, B, Yes_On)

            If Yes_On = 1 Then
                Yes_ONOUT = 1
                Exit For
            End If
        Next i

    End Sub

End Module
