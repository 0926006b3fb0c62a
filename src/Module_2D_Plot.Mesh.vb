' Draws the current two-dimensional mesh into the shared graphics surface `Gra`, after pointing
' the main form's picture box at `Bmp`. The zoom and shift step indices are turned into scale and
' offset factors. Every node is mapped once into the window-coordinate arrays `G_Q_X` and `G_Q_Y`.
' The later layers read those arrays in a fixed order: enriched-node dots, filled quadrilateral
' elements with optional numbers, boundary-condition triangles, force arrows and node numbers. The
' info panel and, optionally, the coordinate axes come last. All model data, flags, pens, brushes
' and window sizes come from module-level state, and the routine ends by setting `Wind_Object` to
' 1.
Option Strict Off

Imports OpenTK.Graphics.OpenGL
Imports System.Math

Partial Module Module_2D_Plot

    '*************************************************
    '* Draw the mesh in GUI window.
    '*************************************************
    Public Sub GUI_Window_PLOT_Mesh(ByVal c_Zoom As Object,
                                    ByVal c_Move_H As Object,
                                    ByVal c_Move_V As Object)

        With MainForm.PictureBox1
            .Image = Bmp
        End With

        Dim Zoom_Coe As Double '缩放系数
        Dim HMove_Coe As Double     '移动系数
        Dim VMove_Coe As Double     '移动系数
        ' `c_Zoom` is an Object compared against integers, which `Option Strict Off` permits.
        ' Steps -5 to 5 scale by powers of 0.7 or 1.3, for example -2 gives 0.49 and 2 gives 1.69.
        ' Step 0 is 0.85, so the default view spans 85% of the window's governing side. Any value
        ' outside -5..5 leaves `Zoom_Coe` at 0, which collapses every node onto the shifted window
        ' centre.
        If c_Zoom = -5 Then Zoom_Coe = 0.7 ^ 5
        If c_Zoom = -4 Then Zoom_Coe = 0.7 ^ 4
        If c_Zoom = -3 Then Zoom_Coe = 0.7 ^ 3
        If c_Zoom = -2 Then Zoom_Coe = 0.7 ^ 2
        If c_Zoom = -1 Then Zoom_Coe = 0.7  '缩小一隔
        If c_Zoom = 0 Then Zoom_Coe = 0.85
        If c_Zoom = 1 Then Zoom_Coe = 1.3   '放大一格
        If c_Zoom = 2 Then Zoom_Coe = 1.3 ^ 2
        If c_Zoom = 3 Then Zoom_Coe = 1.3 ^ 3
        If c_Zoom = 4 Then Zoom_Coe = 1.3 ^ 4
        If c_Zoom = 5 Then Zoom_Coe = 1.3 ^ 5

        ' Horizontal shift is a fraction of the window width in steps of 0.2, so -3 gives -0.6. A
        ' positive step moves the drawing right. Values outside -5..5 leave the shift at 0.
        If c_Move_H = -5 Then HMove_Coe = -1.0
        If c_Move_H = -4 Then HMove_Coe = -0.8
        If c_Move_H = -3 Then HMove_Coe = -0.2 * 3
        If c_Move_H = -2 Then HMove_Coe = -0.4
        If c_Move_H = -1 Then HMove_Coe = -0.2   '向左平移半格
        If c_Move_H = 0 Then HMove_Coe = 0.0
        If c_Move_H = 1 Then HMove_Coe = +0.2    '向右平移半格
        If c_Move_H = 2 Then HMove_Coe = +0.4
        If c_Move_H = 3 Then HMove_Coe = +0.2 * 3
        If c_Move_H = 4 Then HMove_Coe = +0.8
        If c_Move_H = 5 Then HMove_Coe = +1.0    '向右平移一格

        ' Vertical shift is a fraction of the window height. A positive step moves the drawing
        ' down because it is subtracted after the Y flip below.
        If c_Move_V = -5 Then VMove_Coe = -1.0
        If c_Move_V = -4 Then VMove_Coe = -0.8
        If c_Move_V = -3 Then VMove_Coe = -0.2 * 3
        If c_Move_V = -2 Then VMove_Coe = -0.4
        If c_Move_V = -1 Then VMove_Coe = -0.2   '向上平移半格
        If c_Move_V = 0 Then VMove_Coe = 0.0
        If c_Move_V = 1 Then VMove_Coe = +0.2   '向下平移半格
        If c_Move_V = 2 Then VMove_Coe = +0.4
        If c_Move_V = 3 Then VMove_Coe = +0.2 * 3
        If c_Move_V = 4 Then VMove_Coe = +0.8
        If c_Move_V = 5 Then VMove_Coe = +1.0   '向下平移一格

        Dim L_0 As Double
        ' The extents come from the global minimum and maximum node coordinates. They set both the
        ' centre used for zooming and the scale that fits the model to the window.
        L_0 = (Max_X_Coor - Min_X_Coor)   '原始模型的在X方向的尺寸
        Dim H_0 As Double
        H_0 = (Max_Y_Coor - Min_Y_Coor)  '原始模型的厚度

        '------------------------------------------------------------------------
        '模型的几何中点，守为不变点（假想有一橡皮筋在此点）

        Dim Model_Middle_X As Double    '几何中点的坐标
        Dim Model_Middle_Y As Double
        ' The centre of the bounding box stays at the window centre under every zoom level, so
        ' zooming grows or shrinks the drawing about that point.
        Model_Middle_X = Min_X_Coor + L_0 / 2
        Model_Middle_Y = Min_Y_Coor + H_0 / 2
        '------------------------------------------------------------------------
        '获得并存储所有节点的坐标
        Dim G_Q_X(Num_Node) As Double
        Dim G_Q_Y(Num_Node) As Double
        ' Arrays are sized 0..Num_Node but only indices 1..Num_Node are filled, matching the
        ' one-based node numbering used by `Elem_Node`, `Bou_x`, `Bou_y` and the force arrays.
        For i = 1 To Num_Node
            '所有所有节点向往图中心位移一个单位(使中心点几何点不变) 并缩放

            Dim XTemp As Double
            XTemp = G_X_NODES(i) - Model_Middle_X   '节点向几何中点平移
            Dim YTemp As Double
            YTemp = G_Y_NODES(i) - Model_Middle_Y

            ' Both axes use one scale factor, so the model's aspect ratio is kept. That factor is
            ' `Zoom_Coe*Wind_Hight/H_0` when the model is at least as tall as it is wide,
            ' otherwise `Zoom_Coe*Wind_Width/L_0`. Example: window 800x600, model 10 wide and 5
            ' tall, zoom 0, no shift. A node on the right edge has `XTemp` of 5, giving
            ' 400+5*0.85*800/10 = 740.
            If H_0 >= L_0 Then
                '对于高度大于或等于宽度的形状
                G_Q_X(i) = Wind_Width / 2 +
                (XTemp * Zoom_Coe * Wind_Hight) / H_0 +
                Wind_Width * HMove_Coe   '节点平移一大半屏幕尺寸+平移(水平)+放大缩小
                ' Screen Y grows downward, so the scaled model Y is subtracted from the window
                ' height. Continuing the example, a node on the top edge (`YTemp` 2.5) lands at
                ' 600-(300+170) = 130.
                G_Q_Y(i) = (Wind_Hight - (Wind_Hight / 2 +
             (YTemp * Zoom_Coe * Wind_Hight) / H_0 +
             Wind_Hight * VMove_Coe))   'Y坐标向下为正
            Else
                '对于一般形状(宽度大于高度)
                G_Q_X(i) = Wind_Width / 2 +
              (XTemp * Zoom_Coe * Wind_Width) / L_0 +
             Wind_Width * HMove_Coe   '节点平移一大半屏幕尺寸+平移(水平)+放大缩小
                G_Q_Y(i) = (Wind_Hight - (Wind_Hight / 2 +
             (YTemp * Zoom_Coe * Wind_Width) / L_0 +
             Wind_Hight * VMove_Coe))   'Y坐标向下为正
            End If
        Next i
        '画富集节点
        Dim i_Enriched_Node As Integer 'Counter of enriched node
        Dim i_DOF As Integer 'Counter of enriched DOF for every node
        Dim ELE_X As Object
        Dim ELE_Y As Object
        ' Enriched nodes are marked before the elements are drawn. For each node, all 100
        ' enrichment slots are scanned, so the three enrichment arrays must have a second
        ' dimension of at least 100.
        If Plot_Enriched_Node = 1 Then
            For i_Enriched_Node = 1 To Num_Node
                For i_DOF = 1 To 100  ' There are most 100 enriched DOFs
                    '-----------------------------------------------------------------------
                    If Post_Enriched_Nodes(i_Enriched_Node, i_DOF) <> 0 _
                        Or Enriched_Node_Type_Hl(i_Enriched_Node, i_DOF) <> 0 _
                        Or Enriched_Node_Type_Incl(i_Enriched_Node, i_DOF) <> 0 Then

                        Dim XTemp As Double
                        XTemp = G_X_NODES(i_Enriched_Node) - Model_Middle_X   '节点向几何中点平移
                        Dim YTemp As Double
                        YTemp = G_Y_NODES(i_Enriched_Node) - Model_Middle_Y
                        ' This repeats the node mapping above, so the dots sit exactly on the
                        ' positions used for the mesh. `ELE_X` and `ELE_Y` are Objects and are
                        ' rounded by `CInt` when drawn.
                        If H_0 >= L_0 Then
                            '对于高度大于或等于宽度的形状
                            ELE_X = Wind_Width / 2 +
                           (XTemp * Zoom_Coe * Wind_Hight) / H_0 +
                           Wind_Width * HMove_Coe   '节点平移一大半屏幕尺寸+平移(水平)+放大缩小
                            ELE_Y = (Wind_Hight - (Wind_Hight / 2 +
                         (YTemp * Zoom_Coe * Wind_Hight) / H_0 +
                         Wind_Hight * VMove_Coe))   'Y坐标向下为正
                        Else
                            '对于一般形状(宽度大于高度)
                            ELE_X = Wind_Width / 2 +
                          (XTemp * Zoom_Coe * Wind_Width) / L_0 +
                         Wind_Width * HMove_Coe   '节点平移一大半屏幕尺寸+平移(水平)+放大缩小
                            ELE_Y = (Wind_Hight - (Wind_Hight / 2 +
                         (YTemp * Zoom_Coe * Wind_Width) / L_0 +
                         Wind_Hight * VMove_Coe))   'Y坐标向下为正
                        End If
                        Dim Num_Par_1 As Integer
                        Dim Num_Par_2 As Integer
                        ' The dot diameters are 12 and 8 pixels. Half of each (6 or 4) is
                        ' subtracted from the node position so each ellipse is centred on the
                        ' node.
                        Num_Par_1 = 12
                        Num_Par_2 = 8
                        '-----------------------------------------------------------------------
                        If Post_Enriched_Nodes(i_Enriched_Node, i_DOF) = 1 Then
                            Gra.FillEllipse(Brushes.DeepPink,
                                            CInt(ELE_X) - CInt(Num_Par_1 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_1 / 2),
                                            Num_Par_1,
                                            Num_Par_1)
                        ElseIf Post_Enriched_Nodes(i_Enriched_Node, i_DOF) = 2 Then
                            Gra.FillEllipse(Brushes.OrangeRed,
                                            CInt(ELE_X) - CInt(Num_Par_2 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_2 / 2),
                                            Num_Par_2,
                                            Num_Par_2)
                        ElseIf Post_Enriched_Nodes(i_Enriched_Node, i_DOF) = 3 Then
                            Gra.FillEllipse(Brushes.Orange,
                                            CInt(ELE_X) - CInt(Num_Par_1 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_1 / 2),
                                            Num_Par_1,
                                            Num_Par_1)
                        ElseIf Post_Enriched_Nodes(i_Enriched_Node, i_DOF) = 6 Then
                            Gra.FillEllipse(Brushes.Purple,
                                            CInt(ELE_X) - CInt(Num_Par_2 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_2 / 2),
                                            Num_Par_2,
                                            Num_Par_2)
                        ElseIf Post_Enriched_Nodes(i_Enriched_Node, i_DOF) = 4 Then
                            Gra.FillEllipse(Brushes.YellowGreen,
                                            CInt(ELE_X) - CInt(Num_Par_2 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_2 / 2),
                                            Num_Par_2,
                                            Num_Par_2)
                        End If
                        '-----------------------------------------------------------------------
                        If Enriched_Node_Type_Hl(i_Enriched_Node, i_DOF) = 1 Then
                            Gra.FillEllipse(Brushes.DeepSkyBlue,
                                            CInt(ELE_X) - CInt(Num_Par_2 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_2 / 2),
                                            Num_Par_2,
                                            Num_Par_2)
                        End If
                        If Enriched_Node_Type_Incl(i_Enriched_Node, i_DOF) = 1 Then
                            Gra.FillEllipse(Brushes.MediumOrchid,
                                            CInt(ELE_X) - CInt(Num_Par_2 / 2),
                                            CInt(ELE_Y) - CInt(Num_Par_2 / 2),
                                            Num_Par_2,
                                            Num_Par_2)
                        End If
                    End If
                    '-----------------------------------------------------------------------
                Next i_DOF
            Next i_Enriched_Node
        End If
        '-------------------------------------------------------------------------------
        '画四边形单元
        Dim Point_Top_Left As New Point, _
        Point_Top_Right As New Point, _
        Point_Bot_Left As New Point, _
        Point_Bot_Right As New Point
        ' Assigning the Double window coordinates to integer `Point` fields relies on `Option
        ' Strict Off`. The conversion rounds to the nearest pixel.
        For J = 1 To Num_Elem
            Point_Top_Left.X = G_Q_X(Elem_Node(J, 1))
            Point_Top_Left.Y = G_Q_Y(Elem_Node(J, 1))
            Point_Top_Right.X = G_Q_X(Elem_Node(J, 2))
            Point_Top_Right.Y = G_Q_Y(Elem_Node(J, 2))
            Point_Bot_Left.X = G_Q_X(Elem_Node(J, 3))
            Point_Bot_Left.Y = G_Q_Y(Elem_Node(J, 3))
            Point_Bot_Right.X = G_Q_X(Elem_Node(J, 4))
            Point_Bot_Right.Y = G_Q_Y(Elem_Node(J, 4))

            ' The polygon visits the corners in `Elem_Node` column order 1, 2, 3, 4, whatever the
            ' point names suggest. The outline is a proper quadrilateral only when each element's
            ' nodes are stored in order around its perimeter. Each element is filled cyan first
            ' and then outlined in black, so shared edges stay visible.
            Dim Mesh_Point(3) As Point  '总点数
            Mesh_Point(0) = Point_Top_Left
            Mesh_Point(1) = Point_Top_Right
            Mesh_Point(2) = Point_Bot_Left
            Mesh_Point(3) = Point_Bot_Right
            Gra.FillPolygon(Brushes.Cyan, Mesh_Point)
            Gra.DrawPolygon(Pen_Black_1, Mesh_Point)

            If Plot_Element_num = 1 Then
                Dim PointF_1 As New PointF
                ' The element number is placed at the average of the four corner pixels, moved 2
                ' pixels up and left to sit roughly centred on the label.
                PointF_1.X = CInt((Point_Top_Left.X + Point_Top_Right.X +
                             Point_Bot_Left.X + Point_Bot_Right.X) / 4) - 2
                PointF_1.Y = CInt((Point_Top_Left.Y + Point_Top_Right.Y +
                            Point_Bot_Left.Y + Point_Bot_Right.Y) / 4) - 2
                Gra.DrawString(J, Font_Song_8, Brush_Black, PointF_1)
            End If
        Next J
        '-------------------------------------------------------------------------------
        '画边界
        Dim L_Temp As Double 'For defining bc mark's size
        If Plot_Boundary = 1 Then
            ' The boundary-mark size scales with the zoom, for example 15*0.85 = 12.75 pixels at
            ' step 0. The marks reuse the four `Point` variables left over from the element loop.
            L_Temp = 15 * Zoom_Coe
            For I = 1 To Num_Bou_x
                Dim I_Node As Integer
                I_Node = Bou_x(I)
                Point_Top_Left.X = G_Q_X(I_Node) '实际节点序号是G_Q_X(Bou_x(i))
                Point_Top_Left.Y = G_Q_Y(I_Node)

                ' For an X-constrained node, an equilateral triangle of side `L_Temp` is drawn
                ' with its apex on the node. Its base is a vertical segment at a distance of sin
                ' 60°·`L_Temp` (about 11.04 pixels at zoom 0) to the left, spanning `L_Temp`/2
                ' above and below.
                Point_Bot_Left.X = G_Q_X(I_Node) - Sin(PI * 60 / 180) * L_Temp
                Point_Bot_Left.Y = G_Q_Y(I_Node) + L_Temp / 2

                Point_Bot_Right.X = G_Q_X(I_Node) - Sin(PI * 60 / 180) * L_Temp
                Point_Bot_Right.Y = G_Q_Y(I_Node) - L_Temp / 2
                Dim Bou_Peint(2) As Point
                Bou_Peint(0) = Point_Top_Left
                Bou_Peint(1) = Point_Bot_Left
                Bou_Peint(2) = Point_Bot_Right
                '---------------------------------------------------------------------------------------
                If BackGround_Clor = cls_Color.White Or
                    BackGround_Clor = cls_Color.Gray Or
                    BackGround_Clor = cls_Color.Light_Blue Then
                    ' The triangle and its horizontal altitude from the node to the base are drawn
                    ' in black on White, Gray or Light_Blue backgrounds and in orange on Black.
                    ' Any other background colour leaves the node without a mark.
                    Gra.DrawPolygon(Pen_Black_1, Bou_Peint)
                    Gra.DrawLine(Pen_Black_1,
                                 Point_Top_Left.X,
                                 Point_Top_Left.Y,
                                 CInt(Point_Top_Left.X - L_Temp * Sin(PI * 60 / 180)),
                                 Point_Top_Left.Y)
                    '---------------------------------------------------------------------------------------
                ElseIf BackGround_Clor = cls_Color.Black Then
                    Gra.DrawPolygon(Pen_Orange_1, Bou_Peint)
                    Gra.DrawLine(Pen_Orange_1,
                                 Point_Top_Left.X,
                                 Point_Top_Left.Y,
                                 CInt(Point_Top_Left.X - L_Temp * Sin(PI * 60 / 180)),
                                 Point_Top_Left.Y)
                    '---------------------------------------------------------------------------------------

                End If
                '---------------------------------------------------------------------------------------
            Next I

            ' The same construction is used for Y-constrained nodes, turned so the triangle hangs
            ' below the node with a horizontal base. Because screen Y increases downward, adding
            ' sin 60°·`L_Temp` to Y places the base beneath the apex.
            For I = 1 To Num_Bou_y
                Dim I_Node As Integer
                I_Node = Bou_y(I)
                Point_Top_Left.X = G_Q_X(I_Node) '实际节点序号是 G_Q_X(Bou_y(i))
                Point_Top_Left.Y = G_Q_Y(I_Node)

                Point_Bot_Left.X = G_Q_X(I_Node) - L_Temp / 2
                Point_Bot_Left.Y = G_Q_Y(I_Node) + Sin(PI * 60 / 180) * L_Temp


                Point_Bot_Right.X = G_Q_X(I_Node) + L_Temp / 2
                Point_Bot_Right.Y = G_Q_Y(I_Node) + Sin(PI * 60 / 180) * L_Temp

                Dim Bou_Peint(2) As Point
                Bou_Peint(0) = Point_Top_Left
                Bou_Peint(1) = Point_Bot_Left
                Bou_Peint(2) = Point_Bot_Right

                If BackGround_Clor = cls_Color.White Or
                    BackGround_Clor = cls_Color.Gray Or
                    BackGround_Clor = cls_Color.Light_Blue Then

                    Gra.DrawPolygon(Pen_Black_1, Bou_Peint)
                    Gra.DrawLine(Pen_Black_1,
                                 Point_Top_Left.X,
                                 Point_Top_Left.Y,
                                 Point_Top_Left.X,
                                 CInt(Point_Top_Left.Y + L_Temp * Sin(PI * 60 / 180)))
                ElseIf BackGround_Clor = cls_Color.Black Then
                    Gra.DrawPolygon(Pen_Orange_1, Bou_Peint)
                    Gra.DrawLine(Pen_Orange_1,
                                 Point_Top_Left.X,
                                 Point_Top_Left.Y,
                                 Point_Top_Left.X,
                                 CInt(Point_Top_Left.Y + L_Temp * Sin(PI * 60 / 180)))
                End If
            Next I
        End If

        '-------------------------------------------------------------------------------
        '画作用力
        If Max_abs_Force > 0.0 And Plot_Force = 1 Then
            ' Arrows are drawn only when some load exists, which also keeps `Max_abs_Force` from
            ' being used as a zero divisor.
            Dim L_Temp_1 As Double '箭头的长度
            Dim L_Temp_3 As Double  '三角形边长
            Dim Fox, Foy As Double
            Dim Fnx, Fny As Double
            Dim Cor_Node_F_1, Cor_Node_F_2, Cor_Node_F_3, Cor_Node_F_4 As Point

            ' The largest load magnitude gets a shaft of 30·`Zoom_Coe` pixels and smaller loads
            ' scale linearly. At zoom 0 a full load is 25.5 pixels long, and a load of half
            ' `Max_abs_Force` is 12.75. Each arrowhead barb is one third of the full length.
            L_Temp_1 = 30 * Zoom_Coe
            L_Temp_3 = L_Temp_1 / 3
            For I = 1 To Num_Node
                If Foc_x(I) <> 0 Or Foc_y(I) <> 0 Then
                    Fox = Foc_x(I)
                    Foy = Foc_y(I)
                    Fnx = Fox * L_Temp_1 / Max_abs_Force
                    Fny = Foy * L_Temp_1 / Max_abs_Force

                    ' The tail sits behind the node along the load direction, and Y is added
                    ' because the screen axis is flipped, so the head always touches the loaded
                    ' node. A load in +X puts the tail to the left, and a load in +Y puts it
                    ' below.
                    Cor_Node_F_1.X = G_Q_X(I) - Fnx
                    Cor_Node_F_1.Y = G_Q_Y(I) + Fny
                    Cor_Node_F_2.X = G_Q_X(I)
                    Cor_Node_F_2.Y = G_Q_Y(I)
                    Gra.DrawLine(Pen_Red_1,
                                 Cor_Node_F_1.X,
                                 Cor_Node_F_1.Y,
                                 Cor_Node_F_2.X,
                                 Cor_Node_F_2.Y)

                    Dim Angle_1 As Double
                    ' `Atan2` gives the shaft direction from tail to head in screen coordinates.
                    ' Both barbs are derived from this angle, so they follow the arrow at any
                    ' orientation.
                    Angle_1 = Math.Atan2(Cor_Node_F_2.Y - Cor_Node_F_1.Y,
                                         Cor_Node_F_2.X - Cor_Node_F_1.X)

                    Dim Angle_2 As Double
                    ' The first barb leaves the head at 30° to the shaft. For a rightward arrow
                    ' (`Angle_1` 0), `Angle_2` is 30°, and the barb end lies 0.866·`L_Temp_3` back
                    ' and 0.5·`L_Temp_3` below the head.
                    Angle_2 = PI / 2 - Angle_1 - PI * 60 / 180

                    Fnx = -L_Temp_3 * Cos(Angle_2)
                    Fny = -L_Temp_3 * Sin(Angle_2)
                    Cor_Node_F_3.X = Cor_Node_F_2.X + Fnx
                    Cor_Node_F_3.Y = Cor_Node_F_2.Y - Fny
                    Gra.DrawLine(Pen_Red_1,
                                 Cor_Node_F_3.X,
                                 Cor_Node_F_3.Y,
                                 Cor_Node_F_2.X,
                                 Cor_Node_F_2.Y)

                    ' The second barb mirrors the first across the shaft. For the rightward arrow,
                    ' `Angle_2` is 330°, which puts the end 0.866·`L_Temp_3` back and
                    ' 0.5·`L_Temp_3` above the head.
                    Angle_2 = PI / 2 + PI - Angle_1 + PI * 60 / 180
                    Fnx = -L_Temp_3 * Cos(Angle_2)
                    Fny = -L_Temp_3 * Sin(Angle_2)
                    Cor_Node_F_4.X = Cor_Node_F_2.X + Fnx
                    Cor_Node_F_4.Y = Cor_Node_F_2.Y - Fny

                    Gra.DrawLine(Pen_Red_1,
                                 Cor_Node_F_4.X,
                                 Cor_Node_F_4.Y,
                                 Cor_Node_F_2.X,
                                 Cor_Node_F_2.Y)
                End If
            Next I
        End If
        '-------------------------------------------------------------------------------
        '画节点号
        If Plot_Node_num = 1 Then
            ' Node numbers are drawn last among the mesh layers, so they stay on top of the fills,
            ' marks and arrows. Their top-left corner is at the node's pixel position.
            For I = 1 To Num_Node
                Dim PointF_1 As New PointF
                PointF_1.X = G_Q_X(I)
                PointF_1.Y = G_Q_Y(I)
                Gra.DrawString(I, Font_Song_8, Brush_Black, PointF_1)
            Next I
        End If
        '-------------------------------------------------------------------------------
        '画裂纹
        If Plot_Crack_Line = 1 Then

        End If

        '-------------------------------------------------------------------------------
        '画左侧信息
        GUI_Window_PLOT_Info()
        '-------------------------------------------------------------------------------
        '画坐标
        If Plot_Coordina_Axis = 1 Then
            ' The info panel before this is always drawn, while the axes depend on
            ' `Plot_Coordina_Axis`. Both come after the mesh, so they are painted over it where
            ' they overlap.
            GUI_Window_PLOT_Coor_Axis()
        End If

        '-------------------------------------------------------------------------------
        Wind_Object = 1
    End Sub

End Module
