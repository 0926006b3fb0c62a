' Holds the shared 2D drawing state: one 1000 by 600 bitmap Bmp, its Graphics Gra, and the pens,
' brushes, fonts, window size and background code. Each Sub sets Bmp as the image of
' MainForm.PictureBox1 and then draws into Gra. They draw version text in the top-right corner, an
' x/y axis marker in the bottom-left, a frame inset by Wind_Edge_Dis, or a red square. Positions
' come from Wind_Width and Wind_Hight, so these must be set before any call.
Partial Module Module_2D_Plot
    ''' <summary>
    ''' Inset in pixels of the frame drawn by GUI_Window_PLOT_Box. With 1 and a window 1000 wide,
    ''' the right edge line sits at x = 999.
    ''' </summary>
    Public Wind_Edge_Dis = 1
    '定义窗体类型（在Main Form Load中定义）
    Public Wind_Object As Integer
    Public Wind_Width As Integer
    Public Wind_Hight As Integer
    Public Color_BackGround As System.Drawing.Color '窗口背景色
    Public BackGround_Clor As Integer
    Public Contour_Clor As Integer
    ' BackGround_Clor codes, as MainForm_Load and Settings give them.
    Public Enum cls_Color
        White = 1
        Black = 2
        Gray = 3
        Light_Blue = 4
    End Enum
    Public Color_Cyan As System.Drawing.Color = Color.FromArgb(0, 255, 255)
    Public Color_PictureBox As System.Drawing.Color = Color.FromArgb(240, 240, 240) ' 设置PictureBox1.背景(PictureBox默认颜色)
    Public Color_Light_Gray As System.Drawing.Color = Color.FromArgb(190, 190, 190)
    Public Color_Light_Blue As System.Drawing.Color = Color.FromArgb(240, 255, 255)

    Private x_Edge As Double, x_Edge_after_yasuo As Double
    Public Zoom As Integer, Move_H As Integer, Move_V As Integer
    '图片边框
    Public Bmp = New System.Drawing.Bitmap(1000, 600)
    ''' <summary>
    ''' Gra is created once, from the Bmp held at start-up. It keeps drawing into that bitmap even
    ''' if Bmp is later given a new one.
    ''' </summary>
    Public Gra = System.Drawing.Graphics.FromImage(Bmp)
    '画笔
    Public Pen_Black_1 As New System.Drawing.Pen(Color.Black, 1),
           Pen_Black_2 As New System.Drawing.Pen(Color.Black, 2),
           Pen_White_1 As New System.Drawing.Pen(Color.White, 1),
           Pen_White_2 As New System.Drawing.Pen(Color.White, 2),
           Pen_Orange_1 As New System.Drawing.Pen(Color.Orange, 1),
           Pen_Orange_2 As New System.Drawing.Pen(Color.Orange, 2),
           Pen_Red_1 As New System.Drawing.Pen(Color.Red, 1),
           Pen_Red_2 As New System.Drawing.Pen(Color.Red, 2),
           Pen_Blue_1 As New System.Drawing.Pen(Color.Blue, 1),
           Pen_Blue_2 As New System.Drawing.Pen(Color.Blue, 2),
           Pen_cyan_1 As New System.Drawing.Pen(Color.Cyan, 1)

    '定义Font
    Public Font_Song_8 As New Font("宋体", "8", FontStyle.Regular, GraphicsUnit.Point)
    Public Font_Song_9 As New Font("宋体", "9", FontStyle.Regular, GraphicsUnit.Point)
    Public Font_Song_10 As New Font("宋体", "10", FontStyle.Regular, GraphicsUnit.Point)
    '定义颜色
    Public Brush_White As New System.Drawing.SolidBrush(Color.White),
           Brush_Black As New System.Drawing.SolidBrush(Color.Black),
           Brush_Blue As New System.Drawing.SolidBrush(Color.Blue),
           Brush_Red As New System.Drawing.SolidBrush(Color.Red)


    Sub GUI_Window_PLOT_Info()
        MainForm.PictureBox1.Image = Bmp
        Dim kernal_Version As String = "PhiPsi GUI Version 1.1.0 beta"
        Dim fortran_Version As String = "Fortran Kernal Version 1.20.4"
        Dim action_area As String = "GUI Window"

        ' The three text lines share x = Wind_Width - 190 and sit 20 px apart. With Wind_Width
        ' 1000, they start at (810, 10), (810, 30) and (810, 50).
        Dim start_point1 As New System.Drawing.PointF(Wind_Width - 190, 10)
        Dim start_point2 As New System.Drawing.PointF(Wind_Width - 190, 30)
        Dim start_point3 As New System.Drawing.PointF(Wind_Width - 190, 50)
        ' Codes White, Gray and Light_Blue get black text, and Black gets white text. Any other
        ' code draws no text, while the caller still sees the picture box set.
        If BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue Then

            Gra.DrawString(kernal_Version, Font_Song_9, Brush_Black, start_point1)
            Gra.DrawString(fortran_Version, Font_Song_9, Brush_Black, start_point2)
            Gra.DrawString(action_area, Font_Song_9, Brush_Black, start_point3)
        ElseIf BackGround_Clor = cls_Color.Black Then
            Gra.DrawString(kernal_Version, Font_Song_9, Brush_White, start_point1)
            Gra.DrawString(fortran_Version, Font_Song_9, Brush_White, start_point2)
            Gra.DrawString(action_area, Font_Song_9, Brush_White, start_point3)
        End If
    End Sub

    Sub GUI_Window_PLOT_Coor_Axis()
        MainForm.PictureBox1.Image = Bmp
        Dim x_area As String = "x", y_area As String = "y"
        ' Each label sits just past the end of its axis. With Wind_Hight 600, "x" is placed at
        ' (77, 575), beside the horizontal axis ending at x 70. "y" is placed at (20, 512), above
        ' the vertical axis ending at y 530.
        Dim start_point1 As New System.Drawing.PointF(77, Wind_Hight - 25)
        Dim start_point2 As New System.Drawing.PointF(20, Wind_Hight - 88)

        If BackGround_Clor = cls_Color.White Or BackGround_Clor = cls_Color.Gray Or BackGround_Clor = cls_Color.Light_Blue Then
            Gra.DrawString(x_area, Font_Song_10, Brush_Black, start_point1)
            Gra.DrawString(y_area, Font_Song_10, Brush_Black, start_point2)
        ElseIf BackGround_Clor = cls_Color.Black Then
            Gra.DrawString(x_area, Font_Song_10, Brush_White, start_point1)
            Gra.DrawString(y_area, Font_Song_10, Brush_White, start_point2)
        End If

        ' Both axes start at (20, Wind_Hight - 20) and run 50 px, right and then up.
        Gra.DrawLine(Pen_Blue_2, 20, Wind_Hight - 20, 70, Wind_Hight - 20)
        Gra.DrawLine(Pen_Blue_2, 20, Wind_Hight - 20, 20, Wind_Hight - 70)
    End Sub
    Sub GUI_Window_PLOT_Box()
        MainForm.PictureBox1.Image = Bmp

        ' Four lines trace the frame clockwise: top, right, bottom, then left.
        Gra.DrawLine(Pen_Black_1, Wind_Edge_Dis, Wind_Edge_Dis, Wind_Width - Wind_Edge_Dis, Wind_Edge_Dis)
        Gra.DrawLine(Pen_Black_1, Wind_Width - Wind_Edge_Dis, Wind_Edge_Dis,
                     Wind_Width - Wind_Edge_Dis, Wind_Hight - Wind_Edge_Dis)
        Gra.DrawLine(Pen_Black_1, Wind_Edge_Dis, Wind_Hight - Wind_Edge_Dis,
                     Wind_Width - Wind_Edge_Dis, Wind_Hight - Wind_Edge_Dis)
        Gra.DrawLine(Pen_Black_1, Wind_Edge_Dis, Wind_Hight - Wind_Edge_Dis, Wind_Edge_Dis, Wind_Edge_Dis)
    End Sub

    ''' <summary>
    ''' The three arguments are only read, never changed. CInt rounds halves to even, so the side
    ''' depends on r. With r = 5, the half is 2 and the square spans x-2 to x+2, a side of 4. With r
    ''' = 7, 3.5 rounds to 4 and the side is 8.
    ''' </summary>
    Sub GUI_Window_PLOT_a_Small_Square(ByRef x As Integer, ByRef y As Integer, ByRef r As Integer)
        MainForm.PictureBox1.Image = Bmp

        Gra.DrawLine(Pen_Red_1, x - CInt(r / 2), y - CInt(r / 2), x + CInt(r / 2), y - CInt(r / 2))
        Gra.DrawLine(Pen_Red_1, x + CInt(r / 2), y - CInt(r / 2), x + CInt(r / 2), y + CInt(r / 2))
        Gra.DrawLine(Pen_Red_1, x + CInt(r / 2), y + CInt(r / 2), x - CInt(r / 2), y + CInt(r / 2))
        Gra.DrawLine(Pen_Red_1, x - CInt(r / 2), y + CInt(r / 2), x - CInt(r / 2), y - CInt(r / 2))
    End Sub


End Module
