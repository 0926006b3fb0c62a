' Draws one frame of the deformed finite-element plot onto the shared graphics object Gra, reading
' mesh, load, crack and display settings from module-level state. Zoom and pan levels are first
' turned into a scale factor and window-relative offsets. Every model point then goes through the
' same mapping: subtract the model's bounding-box centre, scale by the longer model side against
' the matching window size, shift, and flip Y. Layers are painted in a fixed order, so later ones
' cover earlier ones: filled mesh, enriched-node markers, supports, load arrows,
' cracks/holes/inclusions, node numbers, the undeformed outline, then the info block and axes.
Partial Module Module_2D_Plot

    '=========================================================
    '       Subroutine used to display discrete deformation.
    '=========================================================
    '----------------------------------------
    '   Parameters for function:
    '   c_Zoom: Zooming scale.
    '   c_Move_H: Horizontal moving distance.
    '   c_Move_V: Vertical moving distance.
    '----------------------------------------
    Public Sub GUI_Window_PLOT_Deformation(ByVal c_Zoom, ByVal c_Move_H, ByVal c_Move_V)

        Dim E As Integer, G As Integer 'Used in circulations.
        Dim Zoom_Rate As Double 'Zooming ratio.
        Dim Move_Currx As Double, Move_Curry As Double 'Translation degree in X direction and Y directions. 
        ' Pixel positions of every node, indexed 1 to Num_Node (index 0 is unused). They are
        ' computed once below and reused by the mesh, support, load and node-number steps, so
        ' those layers line up exactly.
        Dim DispX_Currx() As Double, DispY_Curry() As Double
        Dim Node1 As System.Drawing.Point, Node2 As System.Drawing.Point
        Dim Node3 As System.Drawing.Point, Node4 As System.Drawing.Point
        Dim Force_Start As System.Drawing.Point, Force_End As System.Drawing.Point
        Dim Arrow_End As System.Drawing.Point
        Dim Centro_x As Double, Centro_y As Double
        Dim Model_Width As Double, Model_Height As Double
        Dim a As Double
        Dim Points_Pictbox() As System.Drawing.Point
        ' Created fresh on each call, so outline vertices from a previous plot never carry over.
        Dim Point_F_New As New List(Of System.Drawing.Point)
        Dim DD As Integer
        Dim N_N As Integer
        Dim DIS_x As Double, DIS_y As Double
        Dim Temp1_Crack As System.Drawing.PointF
        ' Declared as Object, so the cosine/sine arithmetic done on these values later is
        ' late-bound rather than typed Double arithmetic.
        Dim X_Coord_Hole As Object, Y_Coord_Hole As Object, R_Hole As Object
        Dim Num_Seg_Cirl As Integer
        Dim Angle_Segm As Double
        Dim Num_Seg_Cirl_Hole As Integer
        Dim X_Coord_Circ_Inclu As Object, Y_Coord_Circ_Inclu As Object, R_Circ_Inclu As Object
        Dim Angle_Segm_2 As Double


        '=========== Initialization =============

        '1>.Clear contents of the picture.
        MainForm.PictureBox1.Image = Bmp 'Clear picture.

        '2>. Calculate the size of the model.
        Model_Width = Max_X_Coor_New - Min_X_Coor_New
        ' The bounding-box extents decide which model side drives the scale in every transform
        ' below, and Centro_x/Centro_y are placed at the middle of this box.
        Model_Height = Max_Y_Coor_New - Min_Y_Coor_New

        '4>.Calculate Zoom_Rate.   
        If c_Zoom = -5 Then Zoom_Rate = 0.7 ^ 5
        ' Each zoom-out step multiplies the scale by 0.7 and each zoom-in step by 1.3. At level 0
        ' the factor is 0.85, so the longer model side spans 85% of the matching window dimension.
        ' Any c_Zoom outside -5..5 leaves Zoom_Rate at 0, and every point then collapses onto the
        ' pan position.
        If c_Zoom = -4 Then Zoom_Rate = 0.7 ^ 4
        If c_Zoom = -3 Then Zoom_Rate = 0.7 ^ 3
        If c_Zoom = -2 Then Zoom_Rate = 0.7 ^ 2
        If c_Zoom = -1 Then Zoom_Rate = 0.7
        If c_Zoom = 0 Then Zoom_Rate = 0.85
        If c_Zoom = 1 Then Zoom_Rate = 1.3
        If c_Zoom = 2 Then Zoom_Rate = 1.3 ^ 2
        If c_Zoom = 3 Then Zoom_Rate = 1.3 ^ 3
        If c_Zoom = 4 Then Zoom_Rate = 1.3 ^ 4
        If c_Zoom = 5 Then Zoom_Rate = 1.3 ^ 5

        '5>.Calculate Move_Currx and Move_Curry (translation coefficient).
        If c_Move_H = -5 Then Move_Currx = -1
        ' Pan levels move the picture by 0.2 of the window size per step, reaching a full window
        ' width or height at ±5 (level ±3 gives ±0.6, in line with its neighbours). Values outside
        ' -5..5 leave the offset at 0. The same table applies to c_Move_V below.
        If c_Move_H = -4 Then Move_Currx = -0.8
        If c_Move_H = -3 Then Move_Currx = -0.2 * 3
        If c_Move_H = -2 Then Move_Currx = -0.4
        If c_Move_H = -1 Then Move_Currx = -0.2
        If c_Move_H = 0 Then Move_Currx = 0
        If c_Move_H = 1 Then Move_Currx = 0.2
        If c_Move_H = 2 Then Move_Currx = 0.4
        If c_Move_H = 3 Then Move_Currx = 0.2 * 3
        If c_Move_H = 4 Then Move_Currx = 0.8
        If c_Move_H = 5 Then Move_Currx = 1
        If c_Move_V = -5 Then Move_Curry = -1
        If c_Move_V = -4 Then Move_Curry = -0.8
        If c_Move_V = -3 Then Move_Curry = -0.2 * 3
        If c_Move_V = -2 Then Move_Curry = -0.4
        If c_Move_V = -1 Then Move_Curry = -0.2
        If c_Move_V = 0 Then Move_Curry = 0
        If c_Move_V = 1 Then Move_Curry = 0.2
        If c_Move_V = 2 Then Move_Curry = 0.4
        If c_Move_V = 3 Then Move_Curry = 0.2 * 3
        If c_Move_V = 4 Then Move_Curry = 0.8
        If c_Move_V = 5 Then Move_Curry = 1

        'Centro_x: X coordinate center of the model.
        'Centro_y: Y coordinate center of the model.
        Centro_x = Min_X_Coor_New + Model_Width / 2
        ' The centre of the bounding box becomes the origin for scaling, so zooming keeps the
        ' model centred on the window middle before the pan offset is added.
        Centro_y = Min_Y_Coor_New + Model_Height / 2

        'Enlarge the model.
        ReDim DispX_Currx(Num_Node), DispY_Curry(Num_Node)
        ' Maps each node to pixels. For example, with a 10 wide by 20 high model, an 800x600
        ' window, zoom 0 (0.85) and no pan, the scale is 0.85*600/20 = 25.5 px per unit. A node at
        ' (+4, +6) from the centre lands at X = 400+102 = 502 and Y = 600-(300+153) = 147.
        For DD = 1 To Num_Node
            DIS_x = G_X_NODES_New(DD) - Centro_x '图形绕原点变换
            DIS_y = G_Y_NODES_New(DD) - Centro_y '以图形中心为原点
            ' Scaling by the longer side keeps the aspect ratio. When height is not smaller,
            ' height is matched to Wind_Hight and width uses the same factor.
            If Model_Height >= Model_Width Then
                DispX_Currx(DD) = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                ' Subtracting from Wind_Hight flips the axis, because screen Y grows downward
                ' while model Y grows upward. A positive Move_Curry therefore moves the picture
                ' up.
                DispY_Curry(DD) = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
            Else
                DispX_Currx(DD) = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                DispY_Curry(DD) = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
            End If
        Next


        '--------------------------------------------------------   
        '9>. Plot discrete mesh.
        For E = 1 To Num_Elem
            ' The four corners are taken in the element's connectivity order from
            ' Elem_Node(E,1..4), which gives the polygon its winding. Assigning Double to the
            ' Integer Point fields rounds to the nearest pixel.
            Node1.X = DispX_Currx(Elem_Node(E, 1))
            Node1.Y = DispY_Curry(Elem_Node(E, 1))
            Node2.X = DispX_Currx(Elem_Node(E, 2))
            Node2.Y = DispY_Curry(Elem_Node(E, 2))
            Node3.X = DispX_Currx(Elem_Node(E, 3))
            Node3.Y = DispY_Curry(Elem_Node(E, 3))
            Node4.X = DispX_Currx(Elem_Node(E, 4))
            Node4.Y = DispY_Curry(Elem_Node(E, 4))
            Points_Pictbox = New System.Drawing.Point() {Node1, Node2, Node3, Node4}
            ' The fill must come before the outline, otherwise the cyan fill would cover the black
            ' element borders.
            Gra.FillPolygon(Brushes.Cyan, Points_Pictbox)
            Gra.DrawPolygon(Pen_Black_1, Points_Pictbox) '画出单元边界
            If Plot_Element_num = 1 Then
                ' The label position is the average of the four corner pixels, rounded with CInt,
                ' so the number sits near the element's centre.
                Temp1_Crack.X = CInt((Node1.X + Node2.X + Node3.X + Node4.X) / 4)
                Temp1_Crack.Y = CInt((Node1.Y + Node2.Y + Node3.Y + Node4.Y) / 4)
                Gra.DrawString(E, Font_Song_8, Brush_Black, Temp1_Crack) '显示单元编号
            End If
        Next

        '10>. Plot enriched nodes.
        Dim Node_num As Integer, Temp_JS As Integer
        Dim TEMP_X As Object, TEMP_Y As Object
        Dim Node_R As Integer 'Radius of nodes.
        Dim Node_R_Ele As Integer 'Radius of element nodes in enriched elements.
        ' A node gets a marker if any of its 100 enrichment slots is non-zero in any of the three
        ' tables. Each such slot redraws at the same spot, so later slots and later marker types
        ' paint over earlier ones.
        If Plot_Enriched_Node = 1 Then
            For Node_num = 1 To Num_Node
                ' The second index is scanned from 1 to 100, so all three enrichment tables must
                ' have at least 100 columns per node.
                For Temp_JS = 1 To 100
                    If Post_Enriched_Nodes(Node_num, Temp_JS) <> 0 _
                        Or Enriched_Node_Type_Hl(Node_num, Temp_JS) <> 0 Or Enriched_Node_Type_Incl(Node_num, Temp_JS) <> 0 Then
                        ' Recomputes the same pixel mapping as DispX_Currx/DispY_Curry but keeps
                        ' it in Double, and rounds only when passed to FillEllipse.
                        DIS_x = G_X_NODES_New(Node_num) - Centro_x '图形绕原点变换
                        DIS_y = G_Y_NODES_New(Node_num) - Centro_y '以图形中心为原点
                        If Model_Height >= Model_Width Then
                            TEMP_X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                            TEMP_Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                        Else
                            TEMP_X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                            TEMP_Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                        End If
                        ' Types 1 and 3 use the 12 px diameter and the other types use 8 px, so a
                        ' small marker stays visible when drawn over a large one at the same node.
                        Node_R = 12
                        Node_R_Ele = 8
                        '==============================    
                        If Post_Enriched_Nodes(Node_num, Temp_JS) = 1 Then '裂纹面剪断节点
                            ' The top-left corner is the centre minus half the diameter
                            ' (CInt(12/2) = 6), which centres the ellipse on the node.
                            ' Post_Enriched_Nodes codes other than 1, 2, 3, 4 and 6 draw nothing
                            ' here.
                            Gra.FillEllipse(Brushes.DeepPink, CInt(TEMP_X) - CInt(Node_R / 2), CInt(TEMP_Y) - CInt(Node_R / 2), Node_R, Node_R)
                        ElseIf Post_Enriched_Nodes(Node_num, Temp_JS) = 2 Then '单边强化
                            Gra.FillEllipse(Brushes.OrangeRed, CInt(TEMP_X) - CInt(Node_R_Ele / 2), CInt(TEMP_Y) - CInt(Node_R_Ele / 2), Node_R_Ele, Node_R_Ele)
                        ElseIf Post_Enriched_Nodes(Node_num, Temp_JS) = 3 Then '相当于Hs*Heaviside
                            Gra.FillEllipse(Brushes.Orange, CInt(TEMP_X) - CInt(Node_R / 2), CInt(TEMP_Y) - CInt(Node_R / 2), Node_R, Node_R)
                        ElseIf Post_Enriched_Nodes(Node_num, Temp_JS) = 6 Then '相当于Hs*Heaviside,角点，强化莫半个单元
                            Gra.FillEllipse(Brushes.Purple, CInt(TEMP_X) - CInt(Node_R_Ele / 2), CInt(TEMP_Y) - CInt(Node_R_Ele / 2), Node_R_Ele, Node_R_Ele)
                        ElseIf Post_Enriched_Nodes(Node_num, Temp_JS) = 4 Then '强化节点(位移模式强化单元之间的节点)
                            Gra.FillEllipse(Brushes.YellowGreen, CInt(TEMP_X) - CInt(Node_R_Ele / 2), CInt(TEMP_Y) - CInt(Node_R_Ele / 2), Node_R_Ele, Node_R_Ele)
                        End If
                        '划伸入单元节点     
                        If Enriched_Node_Type_Hl(Node_num, Temp_JS) = 1 Then
                            Gra.FillEllipse(Brushes.DeepSkyBlue, CInt(TEMP_X) - CInt(Node_R_Ele / 2), CInt(TEMP_Y) - CInt(Node_R_Ele / 2), Node_R_Ele, Node_R_Ele)
                        End If
                        '圆形夹杂伸入单元中的节点
                        If Enriched_Node_Type_Incl(Node_num, Temp_JS) = 1 Then
                            Gra.FillEllipse(Brushes.MediumOrchid, CInt(TEMP_X) - CInt(Node_R_Ele / 2), CInt(TEMP_Y) - CInt(Node_R_Ele / 2), Node_R_Ele, Node_R_Ele)
                        End If
                    End If
                Next
            Next
        End If

        '11>.Plot boundary conditions.
        If Plot_Boundary = 1 Then
            ' Support symbol size follows the zoom. At zoom 0, a = CInt(15*0.85) = CInt(12.75) =
            ' 13 px.
            a = CInt(15 * Zoom_Rate)
            'X direction  >>>>>>>>>>>>>>
            For DD = 1 To Num_Bou_x
                ' Bou_x holds node numbers, which are used directly as indices into the pixel
                ' arrays, so each entry must lie in 1..Num_Node.
                N_N = Bou_x(DD)
                ' 注意Y轴方向不一样，与屏幕显示相反
                Node1.X = DispX_Currx(N_N)
                Node1.Y = DispY_Curry(N_N)
                ' Node2 and Node3 sit 0.866*a to the left and 0.5*a above and below the node. All
                ' three sides then have length a, giving a triangle that points right at the node.
                Node2.X = DispX_Currx(N_N) - 0.8660254037844386 * a
                Node2.Y = DispY_Curry(N_N) + 0.5 * a
                Node3.X = DispX_Currx(N_N) - 0.8660254037844386 * a
                Node3.Y = DispY_Curry(N_N) - 0.5 * a
                Points_Pictbox = New System.Drawing.Point() {Node1, Node2, Node3}
                ' Only white, gray, light-blue and black backgrounds draw anything. Any other
                ' BackGround_Clor value silently skips the support symbols.
                If BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue Then
                    Gra.DrawPolygon(Pen_Black_1, Points_Pictbox)
                    ' The horizontal line runs from the node left by a*1.732*0.5 (the same
                    ' 0.866*a), ending exactly on the triangle's base.
                    Gra.DrawLine(Pen_Black_1, Node1.X, Node1.Y, CInt(Node1.X - a * 1.7320508075688772 * 0.5), Node1.Y)
                ElseIf BackGround_Clor = cls_Color.Black Then
                    Gra.DrawPolygon(Pen_Orange_1, Points_Pictbox)
                    Gra.DrawLine(Pen_Orange_1, Node1.X, Node1.Y, CInt(Node1.X - a * 1.7320508075688772 * 0.5), Node1.Y)
                End If
            Next
            'Y direction  >>>>>>>>>>>>>>>>
            For DD = 1 To Num_Bou_y
                N_N = Bou_y(DD)
                Node1.X = DispX_Currx(N_N)
                Node1.Y = DispY_Curry(N_N)
                ' For Y constraints the triangle is turned upright, with its base 0.866*a below
                ' the node on screen (larger screen Y), and the line drops vertically to that
                ' base.
                Node2.X = DispX_Currx(N_N) - 0.5 * a
                Node2.Y = DispY_Curry(N_N) + 0.8660254037844386 * a
                Node3.X = DispX_Currx(N_N) + 0.5 * a
                Node3.Y = DispY_Curry(N_N) + 0.8660254037844386 * a
                Points_Pictbox = New System.Drawing.Point() {Node1, Node2, Node3}
                If BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue Then
                    Gra.DrawPolygon(Pen_Black_1, Points_Pictbox)
                    Gra.DrawLine(Pen_Black_1, Node1.X, Node1.Y, Node1.X, CInt(Node1.Y + a * 1.7320508075688772 * 0.5))
                ElseIf BackGround_Clor = cls_Color.Black Then
                    Gra.DrawPolygon(Pen_Orange_1, Points_Pictbox)
                    Gra.DrawLine(Pen_Orange_1, Node1.X, Node1.Y, Node1.X, CInt(Node1.Y + a * 1.7320508075688772 * 0.5))
                End If
            Next
        End If

        '12>. Plot concentrated loads.   
        If Max_abs_Force > 0.0 And Plot_Force = 1 Then
            Dim ZHEN_F As Double 'Length of arrow
            Dim JZ_X As Double, JZ_Y As Double
            Dim Proec_x_NoDi As Double, Proec_y_NoDi As Double
            Dim Proec_x As Double, Proec_y As Double
            Dim Steep_of_Side As Double, Steep_of_00 As Double
            Dim Short_A As Double
            Dim Node_D_x As Double
            Dim Node_D_y As Double
            ' ZHEN_F is the pixel length for a component equal to Max_abs_Force. At zoom 0 it is
            ' CInt(25.5) = 26 (Visual Basic rounds half to even), and the barb length Short_A is
            ' CInt(26/3) = 9.
            ZHEN_F = CInt(30 * Zoom_Rate)
            Short_A = CInt(ZHEN_F / 3)
            'Concentrated forces.
            For N_N = 1 To Num_Node
                If Foc_x(N_N) <> 0 Or Foc_y(N_N) <> 0 Then
                    JZ_X = Foc_x(N_N)
                    JZ_Y = Foc_y(N_N)
                    ' Each component is scaled separately by the same Max_abs_Force, so arrows
                    ' keep the load's direction and their lengths are proportional to the load.
                    Proec_x_NoDi = (JZ_X * ZHEN_F) / Max_abs_Force
                    Proec_y_NoDi = (JZ_Y * ZHEN_F) / Max_abs_Force
                    Node_D_x = DispX_Currx(N_N)
                    Node_D_y = DispY_Curry(N_N)
                    ' 注意Y轴方向不一样，与屏幕显示相反
                    Force_Start.X = Node_D_x - Proec_x_NoDi
                    Force_Start.Y = Node_D_y + Proec_y_NoDi
                    Force_End.X = Node_D_x
                    Force_End.Y = Node_D_y
                    Gra.DrawLine(Pen_Red_2, Force_Start.X, Force_Start.Y, Force_End.X, Force_End.Y)

                    '依次画箭头3
                    Steep_of_Side = Math.Atan2((Force_End.Y - Force_Start.Y), (Force_End.X - Force_Start.X))
                    Steep_of_00 = (Math.PI / 2) - Steep_of_Side - (Math.PI / 3)
                    Proec_x = -Short_A * Math.Cos(Steep_of_00)
                    Proec_y = -Short_A * Math.Sin(Steep_of_00)
                    Arrow_End.X = Force_End.X + Proec_x
                    Arrow_End.Y = Force_End.Y - Proec_y
                    Gra.DrawLine(Pen_Red_2, Arrow_End.X, Arrow_End.Y, Force_End.X, Force_End.Y)

                    '依次画箭头4
                    Steep_of_00 = ((3 * Math.PI) / 2) - Steep_of_Side + (Math.PI / 3)
                    Proec_x = -Short_A * Math.Cos(Steep_of_00)
                    Proec_y = -Short_A * Math.Sin(Steep_of_00)
                    Arrow_End.X = Force_End.X + Proec_x
                    Arrow_End.Y = Force_End.Y - Proec_y
                    Gra.DrawLine(Pen_Red_2, Arrow_End.X, Arrow_End.Y, Force_End.X, Force_End.Y)
                End If
            Next

        End If

        '13>.Draw cracks.
        Dim N_Crack As Integer, jj As Integer, N_S As Integer
        Dim N_Ele1 As Integer
        Dim TEMP_Kesi1 As Double, TEMP_Yita1 As Double
        Dim Num_Disc As Integer
        Dim Node1_Defor As System.Drawing.PointF, Node2_Defor As System.Drawing.PointF
        Dim i1 As Double, I2 As Double, I3 As Double, I4 As Double, X_Disp1 As Double, Y_Disp1 As Double
        ' Cracks, holes and inclusions are all drawn in deformed shape. Each short chord's two
        ' ends are located in the mesh, displaced by interpolating nodal displacements, then
        ' mapped to pixels.
        If Plot_Crack_Line = 1 Then
            Dim X_gs_Coor1(2) As Double, X_gs_Coor2(2) As Double
            Dim X_gt_GE_Coor1(2) As Double, X_gt_GE_Coor2(2) As Double
            Dim X_Node1_Defor(2) As Double, X_Node2_Defor(2) As Double
            ' Scratch buffer that receives the subdivision points of one crack segment. Its 10000
            ' rows are far more than the 101 points each call reads.
            Dim Node_Coor(10000, 2) As Double

            If num_Crack_Coor_POST >= 1 Then
                For N_Crack = 1 To num_Crack_Coor_POST
                    ' A crack with n points has n-1 straight segments, so a crack with fewer than
                    ' two points draws nothing.
                    For J = 1 To num_of_Point_Crack_Coor_POST(N_Crack) - 1
                        X_gs_Coor1(1) = Crack_Coor_POST(N_Crack, J, 1)
                        X_gs_Coor1(2) = Crack_Coor_POST(N_Crack, J, 2)

                        X_gs_Coor2(1) = Crack_Coor_POST(N_Crack, J + 1, 1)
                        X_gs_Coor2(2) = Crack_Coor_POST(N_Crack, J + 1, 2)
                        Num_Disc = 100
                        ' Each segment is split into Num_Disc = 100 pieces so the drawn crack can
                        ' bend with the mesh. The inner loop reads Node_Coor rows 1 through 101,
                        ' so both segment ends are expected to be in the buffer.
                        Call Tool_Equal_Division_Points(X_gs_Coor1(1), X_gs_Coor1(2), X_gs_Coor2(1), X_gs_Coor2(2), Num_Disc, Node_Coor)
                        For jj = 1 To Num_Disc
                            X_gt_GE_Coor1(1) = Node_Coor(jj, 1)
                            X_gt_GE_Coor1(2) = Node_Coor(jj, 2)
                            X_gt_GE_Coor2(1) = Node_Coor(jj + 1, 1)
                            X_gt_GE_Coor2(2) = Node_Coor(jj + 1, 2)
                            ' Finds the element containing the point, then its local coordinates
                            ' inside that element. Both results feed the shape functions below.
                            Call Tool_Cal_Ele_Num_by_Coors(X_gt_GE_Coor1(1), X_gt_GE_Coor1(2), N_Ele1)
                            Call Cal_KesiYita_by_Coor(X_gt_GE_Coor1, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                            ' Bilinear shape functions of a four-node element, which always sum to
                            ' 1. At the element centre (0,0) each weight is 0.25, and at local
                            ' (1,-1) only I2 is 1, returning node 2's displacement exactly.
                            i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                            I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                            I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                            I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                            ' The displacement at the point is the weighted sum of the element's
                            ' four corner displacements, taken in the same corner order as
                            ' Elem_Node.
                            X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                            Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                            ' Defor_Scale enlarges the displacement before it is added to the
                            ' point's own coordinates, so small deformations become visible.
                            X_Node1_Defor(1) = X_gt_GE_Coor1(1) + (Defor_Scale * X_Disp1)
                            X_Node1_Defor(2) = X_gt_GE_Coor1(2) + (Defor_Scale * Y_Disp1)
                            DIS_x = X_Node1_Defor(1) - Centro_x '图形绕原点变换
                            DIS_y = X_Node1_Defor(2) - Centro_y '以图形中心为原点
                            If Model_Height >= Model_Width Then
                                Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                                Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                            Else
                                Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                                Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                            End If

                            ' The chord's second end is located and interpolated on its own, so a
                            ' chord crossing an element border gets each end's displacement from
                            ' the element that contains it.
                            Call Tool_Cal_Ele_Num_by_Coors(X_gt_GE_Coor2(1), X_gt_GE_Coor2(2), N_Ele1)
                            Call Cal_KesiYita_by_Coor(X_gt_GE_Coor2, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                            i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                            I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                            I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                            I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                            X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                            Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                            X_Node2_Defor(1) = X_gt_GE_Coor2(1) + (Defor_Scale * X_Disp1)
                            X_Node2_Defor(2) = X_gt_GE_Coor2(2) + (Defor_Scale * Y_Disp1)
                            DIS_x = X_Node2_Defor(1) - Centro_x '图形绕原点变换
                            DIS_y = X_Node2_Defor(2) - Centro_y '以图形中心为原点
                            If Model_Height >= Model_Width Then
                                Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                                Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                            Else
                                Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                                Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                            End If

                            ' Both ends are rounded to whole pixels only here, after all the
                            ' Double arithmetic is done.
                            Gra.DrawLine(Pen_Black_2, CInt(Node1_Defor.X), CInt(Node1_Defor.Y), CInt(Node2_Defor.X), CInt(Node2_Defor.Y))
                        Next
                    Next
                Next
            End If

            ' Each hole is a circle taken from Hole_Coor_POST columns 1 to 3 (centre x, centre y,
            ' radius). It is drawn as 200 chords through the same locate-interpolate-displace-map
            ' sequence as the crack segments.
            If num_Hole_Coor_POST >= 1 Then
                Num_Seg_Cirl = 200
                For J = 1 To num_Hole_Coor_POST
                    X_Coord_Hole = Hole_Coor_POST(J, 1)
                    Y_Coord_Hole = Hole_Coor_POST(J, 2)
                    R_Hole = Hole_Coor_POST(J, 3)
                    For N_S = 1 To Num_Seg_Cirl
                        ' Chord N_S runs from angle step N_S-1 to step N_S, so consecutive chords
                        ' share an end point and the 200 chords go once around the circle.
                        Angle_Segm = (2 * 3.1415926 / Num_Seg_Cirl) * (N_S - 1)
                        X_gs_Coor1(1) = X_Coord_Hole + (R_Hole * Math.Cos(Angle_Segm))
                        X_gs_Coor1(2) = Y_Coord_Hole + (R_Hole * Math.Sin(Angle_Segm))
                        Angle_Segm = (2 * 3.1415926 / Num_Seg_Cirl) * N_S
                        X_gs_Coor2(1) = X_Coord_Hole + (R_Hole * Math.Cos(Angle_Segm))
                        X_gs_Coor2(2) = Y_Coord_Hole + (R_Hole * Math.Sin(Angle_Segm))
                        ' Same sequence as for the cracks: find the element, get local
                        ' coordinates, apply shape-function weights, add the scaled displacement,
                        ' then map to pixels with the shared transform.
                        Call Tool_Cal_Ele_Num_by_Coors(X_gs_Coor1(1), X_gs_Coor1(2), N_Ele1)
                        Call Cal_KesiYita_by_Coor(X_gs_Coor1, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                        i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                        Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                        X_Node1_Defor(1) = X_gs_Coor1(1) + (Defor_Scale * X_Disp1)
                        X_Node1_Defor(2) = X_gs_Coor1(2) + (Defor_Scale * Y_Disp1)
                        DIS_x = X_Node1_Defor(1) - Centro_x '图形绕原点变换
                        DIS_y = X_Node1_Defor(2) - Centro_y '以图形中心为原点
                        If Model_Height >= Model_Width Then
                            Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                            Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                        Else
                            Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                            Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                        End If

                        Call Tool_Cal_Ele_Num_by_Coors(X_gs_Coor2(1), X_gs_Coor2(2), N_Ele1)
                        Call Cal_KesiYita_by_Coor(X_gs_Coor2, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                        i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                        Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                        X_Node2_Defor(1) = X_gs_Coor2(1) + (Defor_Scale * X_Disp1)
                        X_Node2_Defor(2) = X_gs_Coor2(2) + (Defor_Scale * Y_Disp1)
                        DIS_x = X_Node2_Defor(1) - Centro_x '图形绕原点变换
                        DIS_y = X_Node2_Defor(2) - Centro_y '以图形中心为原点
                        If Model_Height >= Model_Width Then
                            Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                            Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                        Else
                            Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                            Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                        End If

                        Gra.DrawLine(Pen_Black_2, CInt(Node1_Defor.X), CInt(Node1_Defor.Y), CInt(Node2_Defor.X), CInt(Node2_Defor.Y))
                    Next
                Next
            End If

            ' Circular inclusions use Circ_Inclu_Coor in the same column layout and the same
            ' 200-chord deformed drawing as the holes.
            If num_Circ_Inclu_Coor >= 1 Then
                Num_Seg_Cirl_Hole = 200
                For J = 1 To num_Circ_Inclu_Coor
                    X_Coord_Circ_Inclu = Circ_Inclu_Coor(J, 1)
                    Y_Coord_Circ_Inclu = Circ_Inclu_Coor(J, 2)
                    R_Circ_Inclu = Circ_Inclu_Coor(J, 3)
                    For N_S = 1 To Num_Seg_Cirl_Hole
                        Angle_Segm_2 = (2 * 3.1415926 / Num_Seg_Cirl_Hole) * (N_S - 1)
                        X_gs_Coor1(1) = X_Coord_Circ_Inclu + (R_Circ_Inclu * Math.Cos(Angle_Segm_2))
                        X_gs_Coor1(2) = Y_Coord_Circ_Inclu + (R_Circ_Inclu * Math.Sin(Angle_Segm_2))
                        Angle_Segm_2 = (2 * 3.1415926 / Num_Seg_Cirl_Hole) * N_S
                        X_gs_Coor2(1) = X_Coord_Circ_Inclu + (R_Circ_Inclu * Math.Cos(Angle_Segm_2))
                        X_gs_Coor2(2) = Y_Coord_Circ_Inclu + (R_Circ_Inclu * Math.Sin(Angle_Segm_2))
                        Call Tool_Cal_Ele_Num_by_Coors(X_gs_Coor1(1), X_gs_Coor1(2), N_Ele1)
                        Call Cal_KesiYita_by_Coor(X_gs_Coor1, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                        i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                        Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                        X_Node1_Defor(1) = X_gs_Coor1(1) + (Defor_Scale * X_Disp1)
                        X_Node1_Defor(2) = X_gs_Coor1(2) + (Defor_Scale * Y_Disp1)
                        DIS_x = X_Node1_Defor(1) - Centro_x '图形绕原点变换
                        DIS_y = X_Node1_Defor(2) - Centro_y '以图形中心为原点
                        If Model_Height >= Model_Width Then
                            Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                            Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                        Else
                            Node1_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                            Node1_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                        End If

                        Call Tool_Cal_Ele_Num_by_Coors(X_gs_Coor2(1), X_gs_Coor2(2), N_Ele1)
                        Call Cal_KesiYita_by_Coor(X_gs_Coor2, N_Ele1, TEMP_Kesi1, TEMP_Yita1)
                        i1 = ((1 - TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I2 = ((1 + TEMP_Kesi1) * (1 - TEMP_Yita1)) / 4
                        I3 = ((1 + TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        I4 = ((1 - TEMP_Kesi1) * (1 + TEMP_Yita1)) / 4
                        X_Disp1 = Disp_Nodal_X(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_X(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_X(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_X(Elem_Node(N_Ele1, 4)) * I4
                        Y_Disp1 = Disp_Nodal_Y(Elem_Node(N_Ele1, 1)) * i1 + Disp_Nodal_Y(Elem_Node(N_Ele1, 2)) * I2 + Disp_Nodal_Y(Elem_Node(N_Ele1, 3)) * I3 + Disp_Nodal_Y(Elem_Node(N_Ele1, 4)) * I4
                        X_Node2_Defor(1) = X_gs_Coor2(1) + (Defor_Scale * X_Disp1)
                        X_Node2_Defor(2) = X_gs_Coor2(2) + (Defor_Scale * Y_Disp1)
                        DIS_x = X_Node2_Defor(1) - Centro_x '图形绕原点变换
                        DIS_y = X_Node2_Defor(2) - Centro_y '以图形中心为原点
                        If Model_Height >= Model_Width Then
                            Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                            Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                        Else
                            Node2_Defor.X = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                            Node2_Defor.Y = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                        End If

                        Gra.DrawLine(Pen_Black_2, CInt(Node1_Defor.X), CInt(Node1_Defor.Y), CInt(Node2_Defor.X), CInt(Node2_Defor.Y))
                    Next
                Next
            End If

        End If

        '14>. Plot node numbers.
        Dim Node_Pos As System.Drawing.PointF
        ' Labels are placed with their top-left corner at the node's pixel position, so they sit
        ' just below and to the right of the node.
        If Plot_Node_num = 1 Then
            For G = 1 To Num_Node
                Node_Pos.X = DispX_Currx(G)
                Node_Pos.Y = DispY_Curry(G)
                Gra.DrawString(G, Font_Song_8, Brush_Black, Node_Pos) '显示节点编号
            Next
        End If

        '15>. Plot original model.
        Dim GG As Integer
        ' The undeformed outline is drawn only when both flags are 1, from the model polygon
        ' vertices rather than from the mesh nodes.
        If Plot_Undeformed_Model = 1 Then
            If Key_New_Project = 1 Then
                '先把变换后的坐标求出来
                For GG = 1 To num_Model_Polygon_Vertex
                    DIS_x = Model_Polygon_Vertex(GG, 1) - Centro_x '图形绕原点变换
                    DIS_y = Model_Polygon_Vertex(GG, 2) - Centro_y '以图形中心为原点
                    If Model_Height >= Model_Width Then
                        Polygon_Currx(GG) = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Width * Move_Currx)
                        Polygon_Curry(GG) = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Hight) / Model_Height) + (Wind_Hight * Move_Curry))
                    ElseIf (Model_Height < Model_Width) Then
                        Polygon_Currx(GG) = (Wind_Width / 2) + ((DIS_x * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Width * Move_Currx)
                        Polygon_Curry(GG) = Wind_Hight - (Wind_Hight / 2 + ((DIS_y * Zoom_Rate * Wind_Width) / Model_Width) + (Wind_Hight * Move_Curry))
                    End If
                Next

                For GG = 1 To num_Model_Polygon_Vertex
                    Node1.X = Polygon_Currx(GG)
                    Node1.Y = Polygon_Curry(GG)
                    ' Each vertex is rounded to whole pixels through Node1 before being added to
                    ' the list.
                    Point_F_New.Add(New Point(Node1))
                Next
                ' DrawPolygon closes the shape back to the first vertex, so the vertex list does
                ' not need to repeat it.
                Gra.DrawPolygon(Pen_Red_1, Point_F_New.ToArray()) '画出边界
            End If
        End If

        '16>. Plot coordinate axis (new deformation).
        Call GUI_Window_PLOT_Info()
        If Plot_Coordina_Axis = 1 Then
            Call GUI_Window_PLOT_Coor_Axis()
        End If

        ' Assigned only after every layer has been drawn, so Wind_Object becomes 2 only when this
        ' whole plot has completed without an exception.
        Wind_Object = 2

    End Sub


End Module
