' Sizes the main form's OpenGL control from the form, sets the clear colour from the background
' setting, clears the buffers and loads an orthographic projection with an identity model-view
' matrix. OpenGL_initialization has to run first, since it is the only routine that initialises
' the control's rendering contexts. OpenGL_Replot repeats that setup and then draws the coordinate
' axes, while OpenGL_Plot_Info repeats it and draws nothing. Sizes and colours are shared through
' program-wide variables such as CW, CH, Wind_Width, Wind_Hight and Color_BackGround.
Imports System.Drawing.Imaging
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Tao.OpenGl


Module Module_3D_Plot


    Dim WithEvents View1 As PictureBox

    Dim m_left As Double
    Dim m_right As Double
    Dim m_bottom As Double
    Dim m_top As Double
    Dim m_zNear As Double
    Dim m_zFar As Double

    Dim m_mouseX As Integer
    Dim m_mouseY As Integer
    Dim m_mouseLeft As Boolean
    Dim m_mouseMiddle As Boolean
    Dim m_mouseRight As Boolean

    Dim m_dragPosX As Double
    Dim m_dragPosY As Double
    Dim m_dragPosZ As Double

    ''' <summary>
    ''' VB array bounds are upper indices, so each of these arrays holds 17 elements, and
    ''' zprReferencePoint holds 5.
    ''' </summary>
    Dim m_matrix(16) As Double
    Dim m_matrixInverse(16) As Double
    Dim zprReferencePoint(4) As Double
    Dim angle1 As Double
    Dim bx1, by1, bz1 As Double
    Dim cscale As Double


    Public Sub OpenGL_initialization()
        ' Contexts must exist before any Gl call below, otherwise those calls have no current
        ' context to act on.
        MainForm.SimpleOpenGlControl1.InitializeContexts()

        CW = MainForm.Width
        CH = MainForm.Height

        ' The control is kept 40 pixels narrower and 80 pixels shorter than the form, so a 1000 by
        ' 700 form gives a 960 by 620 control.
        Wind_Width = CW - 40
        Wind_Hight = CH - 80


        MainForm.SimpleOpenGlControl1.Width = Wind_Width
        MainForm.SimpleOpenGlControl1.Height = Wind_Hight


        ' If BackGround_Clor matches none of the four cases, both the GL clear colour and
        ' Color_BackGround keep whatever values they had before.
        If BackGround_Clor = cls_Color.White Then
            Gl.glClearColor(1.0F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color.White
        ElseIf BackGround_Clor = cls_Color.Black Then
            Gl.glClearColor(0.0F, 0.0F, 0.0F, 0.0F)
            Color_BackGround = Color.Black
        ElseIf BackGround_Clor = cls_Color.Gray Then
            Gl.glClearColor(0.745F, 0.745F, 0.745F, 0.0F)
            Color_BackGround = Color_Light_Gray
        ElseIf BackGround_Clor = cls_Color.Light_Blue Then
            Gl.glClearColor(0.941F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color_Light_Blue
        End If

        ' The clear uses the colour chosen just above, so it must follow the colour selection.
        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glViewport(0, 0, MainForm.SimpleOpenGlControl1.Width, MainForm.SimpleOpenGlControl1.Height)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        ' X and Y always span -10 to 10 whatever the control's shape, so a non-square control
        ' stretches the scene. The far plane is minus half the width, so a 960-pixel control gives
        ' -480 and the depth range grows with the width.
        Gl.glOrtho(-10, 10, -10, 10, 0, -MainForm.SimpleOpenGlControl1.Width / 2.0) '对垂直于屏幕的轴进行了缩放
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()

    End Sub

    ''' <summary>
    ''' Repeats the initialisation steps except the context setup, so it only works after
    ''' OpenGL_initialization has run.
    ''' </summary>
    Public Sub OpenGL_Replot()
        CW = MainForm.Width
        CH = MainForm.Height

        Wind_Width = CW - 40
        Wind_Hight = CH - 80

        MainForm.SimpleOpenGlControl1.Width = Wind_Width
        MainForm.SimpleOpenGlControl1.Height = Wind_Hight


        If BackGround_Clor = cls_Color.White Then
            Gl.glClearColor(1.0F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color.White
        ElseIf BackGround_Clor = cls_Color.Black Then
            Gl.glClearColor(0.0F, 0.0F, 0.0F, 0.0F)
            Color_BackGround = Color.Black
        ElseIf BackGround_Clor = cls_Color.Gray Then
            Gl.glClearColor(0.745F, 0.745F, 0.745F, 0.0F)
            Color_BackGround = Color_Light_Gray
        ElseIf BackGround_Clor = cls_Color.Light_Blue Then
            Gl.glClearColor(0.941F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color_Light_Blue
        End If

        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glViewport(0, 0, MainForm.SimpleOpenGlControl1.Width, MainForm.SimpleOpenGlControl1.Height)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Gl.glOrtho(-10, 10, -10, 10, 0, -MainForm.SimpleOpenGlControl1.Width / 2.0) '对垂直于屏幕的轴进行了缩放
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()

        ' The axes are drawn into the identity model-view just loaded, so they start at the scene
        ' origin.
        OpenGL_Plot_Coor_Axis()
    End Sub


    Public Sub OpenGL_Plot_Coor_Axis()
        ' Each axis is 2 units long, a tenth of the 20-unit view. Its arrow head is two segments
        ' that end 0.2 short along the axis and 0.2 off it, so the X head runs from (2,0,0) to
        ' (1.8,0.2,0).
        Dim axis_len As Double = 2
        Gl.glPushMatrix()
        Gl.glLineWidth(4.0F)

        Gl.glBegin(Gl.GL_LINES)

        Gl.glColor3f(1.0F, 0.0F, 0.0F)
        Gl.glVertex3f(0.0F, 0.0F, 0.0F)
        Gl.glVertex3f(1.0F * axis_len, 0.0F, 0.0F)
        Gl.glVertex3f(1.0F * axis_len, 0.0F, 0.0F)
        Gl.glVertex3f(0.9 * axis_len, 0.1 * axis_len, 0.0F)
        Gl.glVertex3f(1.0F * axis_len, 0.0F, 0.0F)
        Gl.glVertex3f(0.9 * axis_len, -0.1 * axis_len, 0.0F)

        Gl.glColor3f(0.0F, 1.0F, 0.0F)
        Gl.glVertex3f(0.0F, 0.0F, 0.0F)
        Gl.glVertex3f(0.0F, 1.0F * axis_len, 0.0F)
        Gl.glVertex3f(0.0F, 1.0F * axis_len, 0.0F)
        Gl.glVertex3f(0.1 * axis_len, 0.9 * axis_len, 0.0F)
        Gl.glVertex3f(0.0F, 1.0F * axis_len, 0.0F)
        Gl.glVertex3f(-0.1 * axis_len, 0.9 * axis_len, 0.0F)

        Gl.glColor3f(0.0F, 0.0F, 1.0F)
        Gl.glVertex3f(0.0F, 0.0F, 0.0F)
        Gl.glVertex3f(0.0F, 0.0F, 1.0F * axis_len)
        Gl.glVertex3f(0.0F, 0.0F, 1.0F * axis_len)
        Gl.glVertex3f(0.0F, 0.1 * axis_len, 0.9 * axis_len)
        Gl.glVertex3f(0.0F, 0.0F, 1.0F * axis_len)
        Gl.glVertex3f(0.0F, -0.1 * axis_len, 0.9 * axis_len)

        Gl.glEnd()
        Gl.glPopMatrix()

        Gl.glPushMatrix()
        ' Name 1 is pushed only around the origin point and popped straight after, so in selection
        ' mode only that point reports it.
        Gl.glPushName(1) 'Load name
        Gl.glColor3f(1.0F, 0.0F, 0.0F)
        Gl.glPointSize(1000.0F)
        Gl.glBegin(Gl.GL_POINTS)
        Gl.glVertex3f(0.0F, 0.0F, 0.0F)
        Gl.glEnd()
        Gl.glPopName()
        Gl.glPopMatrix()

        ' Each label's translations are undone before the next label, so the Y label is placed
        ' from the origin rather than from the X label.
        Gl.glPushMatrix()
        Gl.glTranslatef(1.1 * axis_len, 0.0F, 0.0F)
        Gl.glTranslatef(0.0F, -0.1 * axis_len, 0.0F)
        Gl.glColor3f(1.0F, 0.0F, 0.0F)
        glPrint3D("X", 0.3 * axis_len, 0.05)
        Gl.glTranslatef(-1.1 * axis_len, 0.0F, 0.0F)
        Gl.glTranslatef(0.0F, 0.1 * axis_len, 0.0F)

        Gl.glTranslatef(0.0F, 1.1 * axis_len, 0.0F)
        Gl.glTranslatef(-0.06 * axis_len, 0.0F, 0.0F)
        Gl.glColor3f(0.0F, 1.0F, 0.0F)
        glPrint3D("Y", 0.3 * axis_len, 0.05)
        Gl.glTranslatef(0.0F, -1.1 * axis_len, 0.0F)
        Gl.glTranslatef(0.06 * axis_len, 0.0F, 0.0F)

        Gl.glTranslatef(0.0F, 0.0F, 1.2 * axis_len)
        Gl.glColor3f(0.0F, 0.0F, 1.0F)
        ' The Z label is turned 90 degrees about Y so that it lies along the Z axis.
        Gl.glRotatef(90.0F, 0.0F, 1.0F, 0.0F)
        Gl.glTranslatef(0.0F, -0.1 * axis_len, 0.0F)
        glPrint3D("Z", 0.3 * axis_len, 0.05)
        Gl.glTranslatef(0.0F, 0.0F, -1.2 * axis_len)
        Gl.glPopMatrix()
    End Sub


    ''' <summary>
    ''' Each character gets a fresh display list that is called and then deleted. The scale is
    ''' applied once per loop pass, so it compounds: with size 0.6 the third character is scaled by
    ''' 0.6 cubed. The push and pop keep that scaling from reaching later drawing, and an empty
    ''' string skips the loop.
    ''' </summary>
    Sub glPrint3D(ByVal sStr As String, _
                            ByVal sSize As Double, _
                            ByVal extru As Double)
        Dim i As Integer
        Dim iTmp As Object
        Gl.glPushMatrix()
        For i = 1 To Len(sStr)
            iTmp = Gl.glGenLists(1)
            Gl.glScalef(sSize, sSize, sSize)

            Gl.glCallList(iTmp)
            Gl.glDeleteLists(iTmp, 1)
        Next i
        Gl.glPopMatrix()
    End Sub

    ''' <summary>
    ''' Does the same setup as OpenGL_Replot but draws no axes, leaving a cleared view with a fresh
    ''' projection.
    ''' </summary>
    Public Sub OpenGL_Plot_Info()
        '在3D分析时进行清理保留字体
        CW = MainForm.Width
        CH = MainForm.Height

        Wind_Width = CW - 40
        Wind_Hight = CH - 80

        MainForm.SimpleOpenGlControl1.Width = Wind_Width
        MainForm.SimpleOpenGlControl1.Height = Wind_Hight


        If BackGround_Clor = cls_Color.White Then
            Gl.glClearColor(1.0F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color.White
        ElseIf BackGround_Clor = cls_Color.Black Then
            Gl.glClearColor(0.0F, 0.0F, 0.0F, 0.0F)
            Color_BackGround = Color.Black
        ElseIf BackGround_Clor = cls_Color.Gray Then
            Gl.glClearColor(0.745F, 0.745F, 0.745F, 0.0F)
            Color_BackGround = Color_Light_Gray
        ElseIf BackGround_Clor = cls_Color.Light_Blue Then
            Gl.glClearColor(0.941F, 1.0F, 1.0F, 0.0F)
            Color_BackGround = Color_Light_Blue
        End If

        Gl.glClear(Gl.GL_COLOR_BUFFER_BIT Or Gl.GL_DEPTH_BUFFER_BIT)
        Gl.glViewport(0, 0, MainForm.SimpleOpenGlControl1.Width, MainForm.SimpleOpenGlControl1.Height)
        Gl.glMatrixMode(Gl.GL_PROJECTION)
        Gl.glLoadIdentity()
        Gl.glOrtho(-10, 10, -10, 10, 0, -MainForm.SimpleOpenGlControl1.Width / 2.0) '对垂直于屏幕的轴进行了缩放
        Gl.glMatrixMode(Gl.GL_MODELVIEW)
        Gl.glLoadIdentity()


    End Sub


End Module
