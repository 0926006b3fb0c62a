Option Strict Off
Option Explicit On

Imports System.Linq
Imports System.Drawing
Imports System.Windows.Forms
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Partial Module Module_2D_Plot

    '-------------------------Draw_Model---------------------------
    Public Sub GUI_Window_PLOT_Model(ByVal c_Zoom, ByVal c_Move_H, ByVal c_Move_V)

        '绘制模型的轮廓--------------------------------------------------------------------   

        Dim Zoom_Sign As Double
        ' Both shifts are fractions of a window dimension, not model units, so a given level moves
        ' the picture by the same number of pixels at any zoom.
        Dim Move_H_Sign As Double
        Dim Move_V_Sign As Double
        ' Holds the screen-space outline vertices in the same order as Model_Polygon_Vertex. The
        ' fill and the outline both draw from it.
        Dim List_Polygon_Draw As New List(Of Point)

        MainForm.PictureBox1.Image = Bmp

        '*********************************************************************
        '确定缩放和平移因子
        '*********************************************************************
        Dim delta_x As Double
        ' The mapping divides by the larger of delta_x and delta_y, so at least one of them must
        ' be non-zero.
        Dim delta_y As Double
        delta_x = Max_X_Coor - Min_X_Coor
        delta_y = Max_Y_Coor - Min_Y_Coor
        '*********************************************************************
        '确定缩放因子
        '*********************************************************************
        If (c_Zoom = -5) Then Zoom_Sign = 0.7 ^ 5
        ' Zoom levels -5 to 5 set Zoom_Sign. Each level below 0 is a power of 0.7 and each level
        ' above 0 is a power of 1.3, but level 0 uses 0.85 rather than 1. So level -1 gives 0.7,
        ' level 0 gives 0.85, level 1 gives 1.3 and level 2 gives 1.69. A value outside -5 to 5
        ' matches no line and leaves Zoom_Sign at 0.
        If (c_Zoom = -4) Then Zoom_Sign = 0.7 ^ 4
        If (c_Zoom = -3) Then Zoom_Sign = 0.7 ^ 3
        If (c_Zoom = -2) Then Zoom_Sign = 0.7 ^ 2
        If (c_Zoom = -1) Then Zoom_Sign = 0.7
        If (c_Zoom = 0) Then Zoom_Sign = 0.85
        If (c_Zoom = 1) Then Zoom_Sign = 1.3
        If (c_Zoom = 2) Then Zoom_Sign = 1.3 ^ 2
        If (c_Zoom = 3) Then Zoom_Sign = 1.3 ^ 3
        If (c_Zoom = 4) Then Zoom_Sign = 1.3 ^ 4
        If (c_Zoom = 5) Then Zoom_Sign = 1.3 ^ 5
        '*********************************************************************
        '确定水平移动因子
        '*********************************************************************
        If (c_Move_H = -5) Then Move_H_Sign = -1
        ' Each step of c_Move_H shifts by 0.2 of the window width, so level n gives n / 5. With
        ' Wind_Width 800, level 2 moves everything 320 pixels right. A value outside -5 to 5
        ' leaves the shift at 0.
        If (c_Move_H = -4) Then Move_H_Sign = -0.8
        If (c_Move_H = -3) Then Move_H_Sign = -0.2 * 3
        If (c_Move_H = -2) Then Move_H_Sign = -0.4
        If (c_Move_H = -1) Then Move_H_Sign = -0.2
        If (c_Move_H = 0) Then Move_H_Sign = 0
        If (c_Move_H = 1) Then Move_H_Sign = 1 / 5
        If (c_Move_H = 2) Then Move_H_Sign = 2 / 5
        If (c_Move_H = 3) Then Move_H_Sign = 0.2 * 3
        If (c_Move_H = 4) Then Move_H_Sign = 4 / 5
        If (c_Move_H = 5) Then Move_H_Sign = 1
        '*********************************************************************
        '确定垂直移动因子
        '*********************************************************************
        If (c_Move_V = -5) Then Move_V_Sign = -1
        ' This is the same table for the vertical shift, scaled by the window height. Because y is
        ' flipped in the mapping below, a positive level moves the drawing up on screen.
        If (c_Move_V = -4) Then Move_V_Sign = -0.8
        If (c_Move_V = -3) Then Move_V_Sign = -0.2 * 3
        If (c_Move_V = -2) Then Move_V_Sign = -0.4
        If (c_Move_V = -1) Then Move_V_Sign = -0.2
        If (c_Move_V = 0) Then Move_V_Sign = 0
        If (c_Move_V = 1) Then Move_V_Sign = 1 / 5
        If (c_Move_V = 2) Then Move_V_Sign = 2 / 5
        If (c_Move_V = 3) Then Move_V_Sign = 0.2 * 3
        If (c_Move_V = 4) Then Move_V_Sign = 4 / 5
        If (c_Move_V = 5) Then Move_V_Sign = 1
        '*********************************************************************
        '计算画布原始中心
        '*********************************************************************
        Dim Origin_x As Double
        Dim Origin_y As Double
        ' The centre of the model's bounding box is mapped to the window centre, before any shift
        ' is applied.
        Origin_x = Min_X_Coor + delta_x / 2
        Origin_y = Min_Y_Coor + delta_y / 2
        '*********************************************************************
        '计算缩放以后的各点坐标--------------------------------------------------
        '*********************************************************************
        Dim vv As Double, ww As Double
        ' vv and ww hold a point's offset from the bounding-box centre in model units. They are
        ' reused for the outline, cracks, voids and inclusions.
        Dim x1 As Integer, y1 As Integer
        ' These are Integer, so edge endpoints copied into them below are whole pixels before they
        ' are split into symbol points.
        Dim x2 As Integer, y2 As Integer

        '生成缩放后的坐标点 
        '模型轮廓
        For i = 1 To num_Model_Polygon_Vertex
            ' Each vertex goes through the mapping that cracks, voids and inclusions also use. It
            ' is offset from the box centre, scaled, shifted, and then flipped in y, because
            ' screen y grows downward.
            vv = Model_Polygon_Vertex(i, 1) - Origin_x
            ww = Model_Polygon_Vertex(i, 2) - Origin_y

            '采用缩放为单位圆的方案
            If delta_y >= delta_x Then
                ' When the box is at least as tall as it is wide, both axes use Wind_Hight /
                ' delta_y. The model's height then spans Zoom_Sign times the window height, and x
                ' shares that scale, which keeps the aspect ratio.
                Polygon_Currx(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
                ' The bracketed value grows upward. Subtracting it from Wind_Hight turns it into a
                ' screen row that grows downward, which is why the y shift sits inside the
                ' bracket.
                Polygon_Curry(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Hight) / delta_y + Wind_Hight * Move_V_Sign)
            ElseIf delta_y < delta_x Then
                ' Otherwise both axes use Wind_Width / delta_x. Take a box 0..20 by 0..10, a
                ' window 800 × 600, zoom 0 and no shift. The scale is 0.85 × 800 / 20 = 34 pixels
                ' per unit and the centre is (10, 5). Vertex (20, 10) lands at x = 400 + 340 = 740
                ' and y = 600 − (300 + 170) = 130.
                Polygon_Currx(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
                Polygon_Curry(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Width) / delta_x + Wind_Hight * Move_V_Sign)
            End If
        Next

        '*********************************************************************
        '绘制模型轮廓线和点--------------------------------------------------
        '*********************************************************************
        Dim SomePoint As New Point
        '生成缩放后的坐标点
        '模型轮廓
        For i = 1 To num_Model_Polygon_Vertex
            ' Point fields are Integer, so each screen coordinate is stored as a whole pixel here.
            SomePoint.X = Polygon_Currx(i)
            SomePoint.Y = Polygon_Curry(i)
            List_Polygon_Draw.Add(New Point(SomePoint))
        Next
        '绘制多边形
        Gra.FillPolygon(Brushes.PaleTurquoise, List_Polygon_Draw.ToArray())
        ' The outline is drawn after the fill so the black edge stays visible. Swapping the two
        ' calls would let the fill paint over it.
        Gra.DrawPolygon(Pen_Black_1, List_Polygon_Draw.ToArray()) '之前忘记重新画线，现更正。
        '绘制多边形的顶点
        Dim MyPointF As PointF
        '模型轮廓
        For i = 1 To num_Model_Polygon_Vertex
            ' Vertex dots and labels are drawn after the fill so they sit on top of it. They
            ' reread the screen arrays filled by the mapping loop.
            SomePoint.X = Polygon_Currx(i)
            SomePoint.Y = Polygon_Curry(i)
            MainForm.PictureBox1.Image = Bmp
            ' The label is offset 10 pixels right and 5 down from the vertex so the text clears
            ' the 8-pixel dot.
            MyPointF = New PointF(SomePoint.X + 10, SomePoint.Y + 5)

            ' Backgrounds 1, 3 and 4 use dark ink and background 2 uses light ink. Any other value
            ' draws no markers or labels here.
            If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                ' The dot's bounding box starts 4 pixels up and left of the vertex, so the 8 × 8
                ' circle is centred on it.
                Gra.FillEllipse(Brushes.Black, SomePoint.X - 4, SomePoint.Y - 4, 8, 8)
                ' Str puts a leading space before a non-negative number, so the label has two
                ' spaces before the index.
                Gra.DrawString("Vertex " & Str(i), Font_Song_10, Brush_Black, MyPointF)
            ElseIf (BackGround_Clor = cls_Color.Black) Then
                ' On the black background the same dot and label are drawn in white.
                Gra.FillEllipse(Brushes.White, SomePoint.X - 4, SomePoint.Y - 4, 8, 8)
                Gra.DrawString("Vertex " & Str(i), Font_Song_10, Brush_White, MyPointF)
            End If
        Next

        '*********************************************************************
        '绘制约束线和点的符号--------------------------------------------------
        '*********************************************************************

        '写直线段的标号
        For i = 1 To num_Model_Polygon_Vertex
            ' The last edge closes back to vertex 1. Edge i always runs from vertex i to the next
            ' vertex.
            If (i <> num_Model_Polygon_Vertex) Then
                ' The label sits at the midpoint of edge i. Dividing by 2.0 gives a fraction,
                ' which is rounded to nearest-even when stored in the Integer point. For example,
                ' 100 and 105 give 102.5, stored as 102.
                SomePoint.X = (Polygon_Currx(i) + Polygon_Currx(i + 1)) / 2.0
                SomePoint.Y = (Polygon_Curry(i) + Polygon_Curry(i + 1)) / 2.0
            ElseIf (i = num_Model_Polygon_Vertex) Then
                ' With only one vertex, this midpoint is the vertex itself, because vertex 1 is
                ' both ends of the edge.
                SomePoint.X = (Polygon_Currx(i) + Polygon_Currx(1)) / 2.0
                SomePoint.Y = (Polygon_Curry(i) + Polygon_Curry(1)) / 2.0
            End If
            MainForm.PictureBox1.Image = Bmp
            MyPointF = New PointF(SomePoint.X + 10, SomePoint.Y + 5)

            ' Line labels follow the same ink rule as vertex labels. They sit 10 pixels right and
            ' 5 down from the edge midpoint.
            If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                Gra.DrawString("Line " & Str(i), Font_Song_10, Brush_Black, MyPointF)
            ElseIf (BackGround_Clor = cls_Color.Black) Then
                Gra.DrawString("Line " & Str(i), Font_Song_10, Brush_White, MyPointF)
            End If
        Next

        '绘制顶点限制的符号---------------------------------------------
        Dim Bian_Sign As Double
        ' Point2 and Point3 also serve as arrow endpoints in the force section. Each use sets
        ' every field it reads before drawing.
        Dim Point1 As New Point, Point2 As New Point, Point3 As New Point
        ' Vertex_Pos holds the whole-pixel anchor of the symbol being drawn, either a vertex or a
        ' division point on an edge.
        Dim Vertex_Pos As Point
        ' Constraint and load flags are read for indices 1 to num_Model_Polygon_Vertex. Index i
        ' refers to vertex i, or to the edge that starts at vertex i.
        For i = 1 To num_Model_Polygon_Vertex
            '顶点限制符号绘制（X）--------------------------
            If (Model_Polygon_Vertex_Boundary_Point_x(i) = 1) Then

                Vertex_Pos.X = Polygon_Currx(i)
                Vertex_Pos.Y = Polygon_Curry(i)

                ' Symbol size scales with zoom: 15 × 0.85 = 12.75 pixels at zoom 0.
                Bian_Sign = 15 * Zoom_Sign
                '三点画箭头
                Point1.X = Vertex_Pos.X
                Point1.Y = Vertex_Pos.Y
                ' 0.8660254037844386 is sqrt(3)/2, so the three points form an equilateral
                ' triangle of side Bian_Sign. Its apex sits on the vertex and its base lies to the
                ' left, marking an x restraint.
                Point2.X = Vertex_Pos.X - 0.8660254037844386 * Bian_Sign
                ' At zoom 0, Bian_Sign is 12.75. For a vertex at (200, 100), the base corners
                ' round to (189, 106) and (189, 94).
                Point2.Y = Vertex_Pos.Y + 0.5 * Bian_Sign
                Point3.X = Vertex_Pos.X - 0.8660254037844386 * Bian_Sign
                Point3.Y = Vertex_Pos.Y - 0.5 * Bian_Sign
                ' points is declared inside the If block, so each symbol gets its own
                ' three-element array.
                Dim points() As Point = {Point1, Point2, Point3}

                MainForm.PictureBox1.Image = Bmp

                If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                    ' Light backgrounds use the black pen and the black background uses the orange
                    ' pen. Any other background value draws no symbol.
                    Gra.DrawPolygon(Pen_Black_1, points)

                    ' This stem runs from the apex to the midpoint of the base.
                    Gra.DrawLine(Pen_Black_1, Point1.X, Point1.Y, CInt(Point1.X - Bian_Sign * Math.Sqrt(3) / 2), Point1.Y)

                ElseIf (BackGround_Clor = cls_Color.Black) Then
                    Gra.DrawPolygon(Pen_Orange_1, points)

                    ' The stem end uses Math.Sqrt(3) / 2 and CInt, so it lands in the same rounded
                    ' column as the base, 189 in the example above.
                    Gra.DrawLine(Pen_Orange_1, Point1.X, Point1.Y, CInt(Point1.X - Bian_Sign * Math.Sqrt(3) / 2), Point1.Y)

                End If
            End If
            '顶点限制符号绘制（Y）--------------------------
            If (Model_Polygon_Vertex_Boundary_Point_y(i) = 1) Then

                ' The y flag is tested separately from the x flag, so a vertex with both flags set
                ' gets both symbols.
                Vertex_Pos.X = Polygon_Currx(i)
                Vertex_Pos.Y = Polygon_Curry(i)

                MainForm.PictureBox1.Image = Bmp
                Bian_Sign = 15 * Zoom_Sign
                '三点画箭头
                Point1.X = Vertex_Pos.X
                Point1.Y = Vertex_Pos.Y
                ' For a y restraint the triangle's base lies below the vertex on screen, with the
                ' apex pointing up into it.
                Point2.X = Vertex_Pos.X - 0.5 * Bian_Sign
                ' At zoom 0 with the vertex at (200, 100), the base corners round to (194, 111)
                ' and (206, 111).
                Point2.Y = Vertex_Pos.Y + 0.8660254037844386 * Bian_Sign
                Point3.X = Vertex_Pos.X + 0.5 * Bian_Sign
                Point3.Y = Vertex_Pos.Y + 0.8660254037844386 * Bian_Sign
                Dim points() As Point = {Point1, Point2, Point3}
                If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                    Gra.DrawPolygon(Pen_Black_1, points)

                    ' The vertical stem runs down from the apex to the base row, which rounds to
                    ' 111 in the same example.
                    Gra.DrawLine(Pen_Black_1, Point1.X, Point1.Y, Point1.X, CInt(Point1.Y + Bian_Sign * Math.Sqrt(3) / 2))

                ElseIf (BackGround_Clor = cls_Color.Black) Then
                    Gra.DrawPolygon(Pen_Orange_1, points)

                    Gra.DrawLine(Pen_Orange_1, Point1.X, Point1.Y, Point1.X, CInt(Point1.Y + Bian_Sign * Math.Sqrt(3) / 2))

                End If
            End If
        Next

        '绘制边界线限制的符号-------------------------------------------
        For j = 1 To num_Model_Polygon_Vertex
            '限制(X)
            If (Model_Polygon_Vertex_Boundary_Line_x(j) = 1) Then
                ' Edge j runs from vertex j to vertex j + 1, or back to vertex 1 for the last
                ' vertex. This matches the numbering of the Line labels.
                If (j <> num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(j)
                    y1 = Polygon_Curry(j)
                    x2 = Polygon_Currx(j + 1)
                    y2 = Polygon_Curry(j + 1)
                ElseIf (j = num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(j)
                    y1 = Polygon_Curry(j)
                    x2 = Polygon_Currx(1)
                    y2 = Polygon_Curry(1)
                End If
                ' Only entries 1 to num_Sign_Divided are read back, so the division call must fill
                ' those rows. The array has room for up to 10.
                Dim points_i(0 To 10, 0 To 2) As Double '保存线段上的等分线段点坐标
                ' num_Sign_Divided fixes five symbols per restrained edge. It is passed minus one,
                ' so the division routine is asked for four divisions.
                Dim num_Sign_Divided As Integer = 5
                '写线段的加密点符号坐标标记
                Tool_Equal_Division_Points(x1, y1, x2, y2, num_Sign_Divided - 1, points_i)
                ' Each division point gets the same left-pointing triangle and stem as an
                ' x-restrained vertex, so an x-restrained edge shows a row of five of them.
                For k = 1 To num_Sign_Divided
                    Vertex_Pos.X = points_i(k, 1)
                    ' points_i holds Doubles, so storing them in Vertex_Pos rounds them to whole
                    ' pixels before the triangle is built.
                    Vertex_Pos.Y = points_i(k, 2)

                    ' Bian_Sign is recomputed on each pass but depends only on the zoom, so every
                    ' restraint symbol on every edge has the same size.
                    Bian_Sign = 15 * Zoom_Sign
                    '三点画箭头
                    Point1.X = Vertex_Pos.X
                    Point1.Y = Vertex_Pos.Y
                    Point2.X = Vertex_Pos.X - 0.8660254037844386 * Bian_Sign
                    Point2.Y = Vertex_Pos.Y + 0.5 * Bian_Sign
                    Point3.X = Vertex_Pos.X - 0.8660254037844386 * Bian_Sign
                    Point3.Y = Vertex_Pos.Y - 0.5 * Bian_Sign
                    Dim points() As Point = {Point1, Point2, Point3}
                    MainForm.PictureBox1.Image = Bmp
                    If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                        Gra.DrawPolygon(Pen_Black_1, points)

                        Gra.DrawLine(Pen_Black_1, Point1.X, Point1.Y, CInt(Point1.X - Bian_Sign * Math.Sqrt(3) / 2), Point1.Y)

                    ElseIf (BackGround_Clor = cls_Color.Black) Then
                        Gra.DrawPolygon(Pen_Orange_1, points)

                        Gra.DrawLine(Pen_Orange_1, Point1.X, Point1.Y, CInt(Point1.X - Bian_Sign * Math.Sqrt(3) / 2), Point1.Y)

                    End If
                Next
            End If
            'y向
            If (Model_Polygon_Vertex_Boundary_Line_y(j) = 1) Then
                ' The y flag on edge j is checked independently of the x flag, so an edge with
                ' both flags gets both rows of symbols.
                If (j <> num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(j)
                    y1 = Polygon_Curry(j)
                    x2 = Polygon_Currx(j + 1)
                    y2 = Polygon_Curry(j + 1)
                ElseIf (j = num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(j)
                    y1 = Polygon_Curry(j)
                    x2 = Polygon_Currx(1)
                    y2 = Polygon_Curry(1)
                End If

                ' A fresh array is declared for the y direction, so an edge with both flags has
                ' its division points computed twice.
                Dim points_i(0 To 10, 0 To 2) As Double '保存线段上的等分线段点坐标
                Dim num_Sign_Divided As Integer = 5
                '写线段的加密点符号坐标标记
                Tool_Equal_Division_Points(x1, y1, x2, y2, num_Sign_Divided - 1, points_i)
                ' Each of the five points gets the upward-pointing triangle used for a
                ' y-restrained vertex.
                For k = 1 To num_Sign_Divided
                    Vertex_Pos.X = points_i(k, 1)
                    Vertex_Pos.Y = points_i(k, 2)

                    MainForm.PictureBox1.Image = Bmp
                    Bian_Sign = 15 * Zoom_Sign
                    '三点画箭头
                    Point1.X = Vertex_Pos.X
                    Point1.Y = Vertex_Pos.Y
                    Point2.X = Vertex_Pos.X - 0.5 * Bian_Sign
                    Point2.Y = Vertex_Pos.Y + 0.8660254037844386 * Bian_Sign
                    Point3.X = Vertex_Pos.X + 0.5 * Bian_Sign
                    Point3.Y = Vertex_Pos.Y + 0.8660254037844386 * Bian_Sign
                    Dim points() As Point = {Point1, Point2, Point3}
                    If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                        Gra.DrawPolygon(Pen_Black_1, points)

                        Gra.DrawLine(Pen_Black_1, Point1.X, Point1.Y, Point1.X, CInt(Point1.Y + Bian_Sign * Math.Sqrt(3) / 2))

                    ElseIf (BackGround_Clor = cls_Color.Black) Then
                        Gra.DrawPolygon(Pen_Orange_1, points)

                        Gra.DrawLine(Pen_Orange_1, Point1.X, Point1.Y, Point1.X, CInt(Point1.Y + Bian_Sign * Math.Sqrt(3) / 2))

                    End If
                Next
            End If
        Next

        '绘制集中力-------------------------------------------------------
        For i = 1 To num_Model_Polygon_Vertex
            '力X
            If (Math.Abs(Model_Polygon_Vertex_Boundary_Point_Force_x(i)) > 0.0000000001) Then
                ' A component whose magnitude is at most 1e-10 counts as zero and gets no arrow.
                ' Each component is tested separately, so a vertex with both components set gets
                ' two arrows.
                Vertex_Pos.X = Polygon_Currx(i)
                Vertex_Pos.Y = Polygon_Curry(i)

                ' L1 and L2 are Integer, so the lengths are rounded. At zoom 0, 30 × 0.85 = 25.5
                ' becomes 26, and 26 / 3 becomes 9.
                Dim L1 As Integer
                '设置箭头长度
                L1 = 30 * Zoom_Sign
                '设置箭头三角形腰长
                Dim L2 As Integer
                L2 = L1 / 3
                '设置箭头线段端点
                Dim Point1_x As Integer
                Dim Point1_y As Integer
                ' Only the sign of the force is used, so every arrow has the same length whatever
                ' the load's size. The tail is placed opposite the force direction, so the tip
                ' always lands on the vertex.
                Point1_x = L1 * Math.Sign(Model_Polygon_Vertex_Boundary_Point_Force_x(i))
                Point1_y = 0

                ' For a positive x force at zoom 0, the tail sits 26 pixels left of the vertex, so
                ' the shaft points right. A negative force puts the tail on the right.
                Point2.X = Vertex_Pos.X - Point1_x
                Point2.Y = Vertex_Pos.Y + Point1_y
                Point3.X = Vertex_Pos.X
                Point3.Y = Vertex_Pos.Y

                ' The shaft is drawn first. Point2 is then overwritten with each barb end in turn,
                ' while Point3 stays on the tip.
                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

                '绘制箭头符号
                Dim aaa As Double
                Dim bbb As Double
                ' aaa is the screen angle of the shaft from tail to tip. bbb and abc place two
                ' barbs of length L2, each 30 degrees off the shaft and pointing back from the
                ' tip. For a shaft pointing in +x, the barb ends are at (-0.866·L2, ±0.5·L2) from
                ' the tip.
                aaa = Math.Atan2(Point3.Y - Point2.Y, Point3.X - Point2.X)
                ' For the rightward shaft, aaa is 0 and bbb is 30 degrees. With L2 = 9 the offsets
                ' are −7.79 and −4.5, which round to −8 and −4, so the barb end is at (x − 8, y +
                ' 4).
                bbb = Math.PI / 2 - aaa - Math.PI / 180 * 60
                Point1_x = (0 - L2) * Math.Cos(bbb)
                Point1_y = (0 - L2) * Math.Sin(bbb)
                ' Screen y grows downward, so the y offset is subtracted.
                Point2.X = Point3.X + Point1_x
                Point2.Y = Point3.Y - Point1_y
                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

                ' For the same shaft, abc is 330 degrees. The offsets round to −8 and 4, so the
                ' second barb end is at (x − 8, y − 4).
                Dim abc As Double = Math.PI * 3 / 2 - aaa + Math.PI / 180 * 60
                Point1_x = (0 - L2) * Math.Cos(abc)
                Point1_y = (0 - L2) * Math.Sin(abc)
                Point2.X = Point3.X + Point1_x
                Point2.Y = Point3.Y - Point1_y
                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

            End If


            '力Y
            If (Math.Abs(Model_Polygon_Vertex_Boundary_Point_Force_y(i)) > 0.0000000001) Then
                Vertex_Pos.X = Polygon_Currx(i)
                Vertex_Pos.Y = Polygon_Curry(i)

                Dim L1 As Integer
                '设置箭头长度
                L1 = 30 * Zoom_Sign
                '设置箭头三角形腰长
                Dim L2 As Integer
                L2 = L1 / 3
                '设置箭头线段端点
                Dim Point1_x As Integer
                Dim Point1_y As Integer
                Point1_x = 0
                ' Point1_x is 0, so the tail of the y arrow lies straight above or below the
                ' vertex.
                Point1_y = L1 * Math.Sign(Model_Polygon_Vertex_Boundary_Point_Force_y(i))

                Point2.X = Vertex_Pos.X - Point1_x
                ' A positive y force puts the tail below the vertex on screen, so the arrow points
                ' up, matching the flipped y axis.
                Point2.Y = Vertex_Pos.Y + Point1_y
                Point3.X = Vertex_Pos.X
                Point3.Y = Vertex_Pos.Y

                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

                '绘制箭头符号
                Dim aaa As Double
                Dim bbb As Double
                ' For a positive y force the shaft points up, so aaa is −90 degrees, bbb is 120
                ' degrees and abc is 420 degrees. With L2 = 9 the barb ends round to (x + 4, y +
                ' 8) and (x − 4, y + 8), below the tip.
                aaa = Math.Atan2(Point3.Y - Point2.Y, Point3.X - Point2.X)
                bbb = Math.PI / 2 - aaa - Math.PI / 180 * 60
                Point1_x = (0 - L2) * Math.Cos(bbb)
                Point1_y = (0 - L2) * Math.Sin(bbb)
                Point2.X = Point3.X + Point1_x
                Point2.Y = Point3.Y - Point1_y
                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

                Dim abc As Double = Math.PI * 3 / 2 - aaa + Math.PI / 180 * 60
                Point1_x = (0 - L2) * Math.Cos(abc)
                Point1_y = (0 - L2) * Math.Sin(abc)
                Point2.X = Point3.X + Point1_x
                Point2.Y = Point3.Y - Point1_y
                Gra.DrawLine(Pen_Red_1, Point2.X, Point2.Y, Point3.X, Point3.Y)

            End If
        Next

        '绘制均布载荷-------------------------------------------------------
        Dim m As Integer
        ' m is declared outside the loop and reused as the division-point index for every loaded
        ' edge.
        For i = 1 To num_Model_Polygon_Vertex
            ' Only the presence of pressure is shown, not its sign or size: an 8 × 8 pixel red
            ' square outline at each of the NNN points along the edge.
            If (Math.Abs(Model_Polygon_Vertex_Boundary_Pressure(i)) > 0.0000000001) Then '存在均布压力

                Dim NNN As Integer
                Dim Point_3_x As Integer, Point_3_y As Integer
                ' NNN sets five squares per loaded edge. As with the restraint symbols, NNN − 1
                ' divisions are requested.
                NNN = 5
                ' Pressure at index i is drawn on edge i, with the same wrap to vertex 1 for the
                ' last vertex.
                If (i <> num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(i)
                    y1 = Polygon_Curry(i)
                    x2 = Polygon_Currx(i + 1)
                    y2 = Polygon_Curry(i + 1)
                ElseIf (i = num_Model_Polygon_Vertex) Then
                    x1 = Polygon_Currx(i)
                    y1 = Polygon_Curry(i)
                    x2 = Polygon_Currx(1)
                    y2 = Polygon_Curry(1)
                End If
                Dim points_i(0 To 10, 0 To 2) As Double '保存线段上的等分线段点坐标
                Tool_Equal_Division_Points(x1, y1, x2, y2, NNN - 1, points_i)
                ' m runs over rows 1 to NNN of points_i, the same rows the restraint symbols read.
                For m = 1 To NNN
                    Vertex_Pos.X = points_i(m, 1)
                    Vertex_Pos.Y = points_i(m, 2)
                    MainForm.PictureBox1.Image = Bmp
                    ' CInt(8 / 2) gives a half-size of 4, so each corner of the square is 4 pixels
                    ' from the division point in both x and y.
                    Point_3_x = 8
                    Point_3_y = 8
                    ' The four lines trace the square's top, right, bottom and left sides around
                    ' the division point.
                    Gra.DrawLine(Pen_Red_1, Vertex_Pos.X - CInt(Point_3_x / 2), Vertex_Pos.Y - CInt(Point_3_y / 2),
                                Vertex_Pos.X + CInt(Point_3_x / 2), Vertex_Pos.Y - CInt(Point_3_y / 2))
                    Gra.DrawLine(Pen_Red_1, Vertex_Pos.X + CInt(Point_3_x / 2), Vertex_Pos.Y - CInt(Point_3_y / 2),
                                Vertex_Pos.X + CInt(Point_3_x / 2), Vertex_Pos.Y + CInt(Point_3_y / 2))

                    Gra.DrawLine(Pen_Red_1, Vertex_Pos.X + CInt(Point_3_x / 2), Vertex_Pos.Y + CInt(Point_3_y / 2),
                                Vertex_Pos.X - CInt(Point_3_x / 2), Vertex_Pos.Y + CInt(Point_3_y / 2))
                    Gra.DrawLine(Pen_Red_1, Vertex_Pos.X - CInt(Point_3_x / 2), Vertex_Pos.Y + CInt(Point_3_y / 2),
                                Vertex_Pos.X - CInt(Point_3_x / 2), Vertex_Pos.Y - CInt(Point_3_y / 2))
                Next

            End If
        Next

        '*********************************************************************
        '绘制裂纹------------------------------------------------------------
        '*********************************************************************
        Dim x_after_yasuo(5, 6) As Integer, y_after_yasuo(5, 6) As Integer

        ' x_after_yasuo is dimensioned 0 to 5 by 0 to 6, so Model_Num_Crack must not exceed 5 and
        ' each crack fits at most six points.
        For i = 1 To Model_Num_Crack
            For j = 1 To 6
                ' Every slot from 1 to 6 is transformed, including ones past the counted points,
                ' but only counted points are connected below.
                vv = Model_Initial_Cracks(i, j, 1) - Origin_x
                ww = Model_Initial_Cracks(i, j, 2) - Origin_y
                ' Crack points use the outline's mapping, so they stay aligned with the polygon at
                ' every zoom and shift. The Integer arrays round them to whole pixels.
                If delta_y >= delta_x Then
                    x_after_yasuo(i, j) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
                    y_after_yasuo(i, j) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Hight) / delta_y + Wind_Hight * Move_V_Sign)
                ElseIf delta_y < delta_x Then
                    x_after_yasuo(i, j) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
                    y_after_yasuo(i, j) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Width) / delta_x + Wind_Hight * Move_V_Sign)
                End If
            Next
        Next

        Dim x1_now As Integer, y1_now As Integer
        Dim x2_now As Integer, y2_now As Integer
        ' Segments are drawn point to point in stored order, so each crack is an open polyline of
        ' Model_num_Points_of_initial_Crack(i) points.
        For i = 1 To Model_Num_Crack
            ' A crack with fewer than two counted points draws no segment and no label.
            For j = 1 To Model_num_Points_of_initial_Crack(i) - 1
                x1_now = x_after_yasuo(i, j)
                y1_now = y_after_yasuo(i, j)
                x2_now = x_after_yasuo(i, j + 1)
                y2_now = y_after_yasuo(i, j + 1)
                '换成点对实际几何显示如下
                If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                    ' The 2-pixel pen sets cracks apart from the 1-pixel outline. Each interior
                    ' point's 6-pixel dot is drawn twice, once for each adjacent segment.
                    Gra.DrawLine(Pen_Black_2, x1_now, y1_now, x2_now, y2_now)
                    Gra.FillEllipse(Brushes.Black, x1_now - 3, y1_now - 3, 3 * 2, 3 * 2)
                    Gra.FillEllipse(Brushes.Black, x2_now - 3, y2_now - 3, 3 * 2, 3 * 2)
                    ' The label goes only at the last point of each crack.
                    If (j = Model_num_Points_of_initial_Crack(i) - 1) Then
                        MyPointF = New PointF(x2_now + 10, y2_now + 5)
                        Gra.DrawString("Crack " & Str(i), Font_Song_10, Brush_Black, MyPointF)
                    End If
                ElseIf (BackGround_Clor = cls_Color.Black) Then
                    ' On the black background the crack line, dots and label are white.
                    Gra.DrawLine(Pen_White_2, x1_now, y1_now, x2_now, y2_now)
                    Gra.FillEllipse(Brushes.White, x1_now - 3, y1_now - 3, 3 * 2, 3 * 2)
                    Gra.FillEllipse(Brushes.White, x2_now - 3, y2_now - 3, 3 * 2, 3 * 2)
                    If (j = Model_num_Points_of_initial_Crack(i) - 1) Then
                        MyPointF = New PointF(x2_now + 10, y2_now + 5)
                        Gra.DrawString("Crack " & Str(i), Font_Song_10, Brush_White, MyPointF)
                    End If
                End If
            Next
        Next

        '*********************************************************************
        '绘制空洞------------------------------------------------------------
        '*********************************************************************

        Dim x_after_YASUO_Void(8) As Integer
        Dim y_after_YASUO_Void(8) As Integer

        ' Length_Ning is the pixel radius, shared by the void and inclusion loops.
        Dim Length_Ning As Integer

        ' The void arrays run 0 to 8, so Model_Num_Void must not exceed 8. Columns 1 and 2 are the
        ' centre in model units and are mapped like an outline vertex.
        For i = 1 To Model_Num_Void
            vv = Model_Initial_Void(i, 1) - Origin_x
            ww = Model_Initial_Void(i, 2) - Origin_y
            If delta_y >= delta_x Then
                x_after_YASUO_Void(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
                y_after_YASUO_Void(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Hight) / delta_y + Wind_Hight * Move_V_Sign)
            ElseIf delta_y < delta_x Then
                x_after_YASUO_Void(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
                y_after_YASUO_Void(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Width) / delta_x + Wind_Hight * Move_V_Sign)
            End If
            ' The pixel radius is the screen distance from the centre's x to the x of centre plus
            ' column 3, so column 3 acts as a radius in model units under the outline's scale.
            ' With delta_x = 20, Wind_Width = 800, zoom 0.85 and a radius of 1, the radius comes
            ' out at 34 pixels.
            '按|XY坐标最大的进行,如X轴大于Y轴，则按X轴最大算，且按照原来单位圆的方法
            '否则按Y轴最大值算，但还是按原来单位圆的方法
            x_Edge = Model_Initial_Void(i, 1) + Model_Initial_Void(i, 3)
            vv = x_Edge - Origin_x
            If delta_y >= delta_x Then
                x_Edge_after_yasuo = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
            ElseIf delta_y < delta_x Then
                x_Edge_after_yasuo = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
            End If

            ' Both axes share one scale, so a radius measured along x gives the same pixel length
            ' in y and the disc stays round.
            Length_Ning = x_Edge_after_yasuo - x_after_YASUO_Void(i)
            x1 = x_after_YASUO_Void(i)
            y1 = y_after_YASUO_Void(i)
            ' Holes are filled with a background-contrasting colour over the already filled
            ' polygon. Cracks drawn earlier and lying under a hole are covered by it.
            If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                ' On light backgrounds the hole is painted white, and on the black background it
                ' is painted black. The label is drawn after the disc so it lies on top.
                Gra.FillEllipse(Brushes.White, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                MyPointF = New PointF(x1 + 10, y1 + 5)
                Gra.DrawString("Void " & Str(i), Font_Song_10, Brush_Black, MyPointF)
            ElseIf (BackGround_Clor = cls_Color.Black) Then
                Gra.FillEllipse(Brushes.Black, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                MyPointF = New PointF(x1 + 10, y1 + 5)
                Gra.DrawString("Void " & Str(i), Font_Song_10, Brush_White, MyPointF)
            End If
        Next

        '*********************************************************************
        '绘制夹杂------------------------------------------------------------
        '*********************************************************************
        Dim x_after_YASUO_Inclusion(8) As Integer
        Dim y_after_YASUO_Inclusion(8) As Integer

        ' Inclusions use the same centre-and-radius mapping as voids, from columns 1 to 3, with
        ' slots 1 to 8. They are drawn after voids, so an inclusion that overlaps a void is
        ' painted over it.
        For i = 1 To Model_Num_Inclusion
            vv = Model_Initial_Inclusion(i, 1) - Origin_x
            ww = Model_Initial_Inclusion(i, 2) - Origin_y
            If delta_y >= delta_x Then
                x_after_YASUO_Inclusion(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
                y_after_YASUO_Inclusion(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Hight) / delta_y + Wind_Hight * Move_V_Sign)
            ElseIf delta_y < delta_x Then
                x_after_YASUO_Inclusion(i) = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
                y_after_YASUO_Inclusion(i) = Wind_Hight - (Wind_Hight / 2 + (ww * Zoom_Sign * Wind_Width) / delta_x + Wind_Hight * Move_V_Sign)
            End If
            x_Edge = Model_Initial_Inclusion(i, 1) + Model_Initial_Inclusion(i, 3)
            vv = x_Edge - Origin_x
            If delta_y >= delta_x Then
                x_Edge_after_yasuo = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Hight) / delta_y + Wind_Width * Move_H_Sign
            ElseIf delta_y < delta_x Then
                x_Edge_after_yasuo = Wind_Width / 2 + (vv * Zoom_Sign * Wind_Width) / delta_x + Wind_Width * Move_H_Sign
            End If

            Length_Ning = x_Edge_after_yasuo - x_after_YASUO_Inclusion(i)
            x1 = x_after_YASUO_Inclusion(i)
            y1 = y_after_YASUO_Inclusion(i)
            ' Column 4 picks the fill colour for types 1 to 6. Any other type gets only its label,
            ' with no disc.
            Dim LLL As Integer = Model_Initial_Inclusion(i, 4)
            ' LLL is column 4 converted to Integer, so a stored 2.0 selects type 2.
            If (BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue) Then
                If (LLL = 1) Then Gra.FillEllipse(Brushes.LightCoral, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 2) Then Gra.FillEllipse(Brushes.DarkGreen, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 3) Then Gra.FillEllipse(Brushes.DodgerBlue, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 4) Then Gra.FillEllipse(Brushes.Fuchsia, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 5) Then Gra.FillEllipse(Brushes.IndianRed, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 6) Then Gra.FillEllipse(Brushes.LightSalmon, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                MyPointF = New PointF(x1 + 10, y1 + 5)
                Gra.DrawString("Inclusion " & Str(i), Font_Song_10, Brush_Black, MyPointF)
            ElseIf (BackGround_Clor = cls_Color.Black) Then
                ' The fill colours are the same on the black background. Only the label colour
                ' switches to white.
                If (LLL = 1) Then Gra.FillEllipse(Brushes.LightCoral, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 2) Then Gra.FillEllipse(Brushes.DarkGreen, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 3) Then Gra.FillEllipse(Brushes.DodgerBlue, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 4) Then Gra.FillEllipse(Brushes.Fuchsia, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 5) Then Gra.FillEllipse(Brushes.IndianRed, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                If (LLL = 6) Then Gra.FillEllipse(Brushes.LightSalmon, x1 - Length_Ning, y1 - Length_Ning, 2 * Length_Ning, 2 * Length_Ning)
                MyPointF = New PointF(x1 + 10, y1 + 5)
                Gra.DrawString("Inclusion " & Str(i), Font_Song_10, Brush_White, MyPointF)
            End If
        Next

        '------------------------------------------------------------------------------
        '写入轮廓信息
        GUI_Window_PLOT_Info()

        '画坐标轴--------------------------------------------------------------------
        If (Plot_Coordina_Axis = 1) Then
            ' Axes are drawn only when Plot_Coordina_Axis is 1. They come after the info call, so
            ' they lie above every earlier layer.
            Call GUI_Window_PLOT_Coor_Axis() '载入画坐标轴；
        End If

        '---------------------------------------------------------------------
        Wind_Object = 3
    End Sub

End Module
