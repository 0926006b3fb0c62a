Partial Module Module_2D_Plot

    '=========================================================
    '       Subroutine used to display nodal contours.
    '=========================================================
    '----------------------------------------
    '   Parameters for function:
    '   c_Zoom: Zooming scale.
    '   c_Move_H: Horizontal moving distance.
    '   c_Move_V: Vertical moving distance.
    '----------------------------------------
    Public Sub GUI_Window_PLOT_Contour(ByVal c_Zoom, ByVal c_Move_H, ByVal c_Move_V)

        ' The nodal field is picked by Key_to_Plot_Node_Contour: 1 x and 2 y displacement, 3 xx,
        ' 4 yy, 5 xy and 6 Mises stress.
        Dim Values() As Double
        If Key_to_Plot_Node_Contour = 1 Then
            Values = Disp_Nodal_X
        ElseIf Key_to_Plot_Node_Contour = 2 Then
            Values = Disp_Nodal_Y
        ElseIf Key_to_Plot_Node_Contour = 3 Then
            Values = Stress_Nodal_XX
        ElseIf Key_to_Plot_Node_Contour = 4 Then
            Values = Stress_Nodal_YY
        ElseIf Key_to_Plot_Node_Contour = 5 Then
            Values = Stress_Nodal_XY
        Else
            Values = Stress_Nodal_Mises
        End If

        ' The colour scale runs from Color_Low at the lowest to Color_High at the highest value, as
        ' the Settings radio buttons name them: 1 orange, 2 green, 3 red, 4 red and green.
        Dim Color_Low As Color, Color_High As Color
        If Contour_Clor = 1 Then
            Color_Low = Color.LightYellow
            Color_High = Color.DarkOrange
        ElseIf Contour_Clor = 2 Then
            Color_Low = Color.Honeydew
            Color_High = Color.Green
        ElseIf Contour_Clor = 3 Then
            Color_Low = Color.MistyRose
            Color_High = Color.Red
        Else
            Color_Low = Color.Green
            Color_High = Color.Red
        End If

        Dim Value_Min As Double = Values(1), Value_Max As Double = Values(1)
        For N_N = 1 To Num_Node
            Value_Min = Math.Min(Value_Min, Values(N_N))
            Value_Max = Math.Max(Value_Max, Values(N_N))
        Next

        MainForm.PictureBox1.Image = Bmp

        ' The same zoom and move tables and model-to-window mapping as GUI_Window_PLOT_Deformation,
        ' applied to the deformed coordinates.
        Dim Zoom_Rate As Double, Move_Currx As Double, Move_Curry As Double
        Zoom_Rate = {0.7 ^ 5, 0.7 ^ 4, 0.7 ^ 3, 0.7 ^ 2, 0.7, 0.85, 1.3, 1.3 ^ 2, 1.3 ^ 3, 1.3 ^ 4, 1.3 ^ 5}(c_Zoom + 5)
        Move_Currx = 0.2 * c_Move_H
        Move_Curry = 0.2 * c_Move_V
        Dim Model_Width As Double = Max_X_Coor_New - Min_X_Coor_New
        Dim Model_Height As Double = Max_Y_Coor_New - Min_Y_Coor_New
        Dim Centro_x As Double = Min_X_Coor_New + Model_Width / 2
        Dim Centro_y As Double = Min_Y_Coor_New + Model_Height / 2
        Dim Scale As Double
        If Model_Height >= Model_Width Then
            Scale = Zoom_Rate * Wind_Hight / Model_Height
        Else
            Scale = Zoom_Rate * Wind_Width / Model_Width
        End If
        Dim Node_Pos(Num_Node) As System.Drawing.Point
        For N_N = 1 To Num_Node
            Node_Pos(N_N).X = (Wind_Width / 2) + (G_X_NODES_New(N_N) - Centro_x) * Scale + (Wind_Width * Move_Currx)
            Node_Pos(N_N).Y = Wind_Hight - (Wind_Hight / 2 + (G_Y_NODES_New(N_N) - Centro_y) * Scale + (Wind_Hight * Move_Curry))
        Next

        ' Each element is filled by the mean of its four nodal values, then outlined.
        For E = 1 To Num_Elem
            Dim Points_Pictbox() As System.Drawing.Point = {Node_Pos(Elem_Node(E, 1)), Node_Pos(Elem_Node(E, 2)),
                                                            Node_Pos(Elem_Node(E, 3)), Node_Pos(Elem_Node(E, 4))}
            Dim Mean As Double = (Values(Elem_Node(E, 1)) + Values(Elem_Node(E, 2)) + Values(Elem_Node(E, 3)) + Values(Elem_Node(E, 4))) / 4
            Using Brush_Elem As New SolidBrush(Contour_Color(Mean, Value_Min, Value_Max, Color_Low, Color_High))
                Gra.FillPolygon(Brush_Elem, Points_Pictbox)
            End Using
            Gra.DrawPolygon(Pen_Black_1, Points_Pictbox)
        Next

        ' Legend: ten boxes from the highest value at the top to the lowest at the bottom.
        Dim Brush_Text As SolidBrush = Brush_Black
        If BackGround_Clor = cls_Color.Black Then Brush_Text = Brush_White
        For k = 0 To 9
            Dim Value_k As Double = Value_Max - (Value_Max - Value_Min) * k / 9
            Using Brush_Box As New SolidBrush(Contour_Color(Value_k, Value_Min, Value_Max, Color_Low, Color_High))
                Gra.FillRectangle(Brush_Box, Wind_Width - 190, 70 + 10 * k, 20, 10)
            End Using
            Gra.DrawRectangle(Pen_Black_1, Wind_Width - 190, 70 + 10 * k, 20, 10)
            Gra.DrawString(Format(Value_k, "0.000E+00"), Font_Song_8, Brush_Text, Wind_Width - 165, 69 + 10 * k)
        Next

        Call GUI_Window_PLOT_Info()
        If Plot_Coordina_Axis = 1 Then
            Call GUI_Window_PLOT_Coor_Axis()
        End If

        Wind_Object = 4

    End Sub

    ''' <summary>
    ''' Colour of a value on the scale from c_Low at c_Min to c_High at c_Max. A field whose values
    ''' are all equal takes c_Low.
    ''' </summary>
    Private Function Contour_Color(ByVal Value As Double, ByVal c_Min As Double, ByVal c_Max As Double,
                                   ByVal c_Low As Color, ByVal c_High As Color) As Color
        Dim t As Double = 0
        If c_Max > c_Min Then t = (Value - c_Min) / (c_Max - c_Min)
        Return Color.FromArgb(CInt(c_Low.R + t * (CInt(c_High.R) - c_Low.R)),
                              CInt(c_Low.G + t * (CInt(c_High.G) - c_Low.G)),
                              CInt(c_Low.B + t * (CInt(c_High.B) - c_Low.B)))
    End Function

End Module
