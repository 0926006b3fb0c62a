' Stand-in for the Tao Framework's Tao.OpenGl.Gl, the OpenGL binding that no package registry
' serves. It holds only the constants and gl* calls the program makes; the calls draw nothing.
Namespace Tao.OpenGl
    ''' <summary>
    ''' Only glGenLists keeps state, a running count of list names in Last_List.
    ''' </summary>
    Public NotInheritable Class Gl
        Public Const GL_COLOR_BUFFER_BIT As Integer = &H4000
        Public Const GL_DEPTH_BUFFER_BIT As Integer = &H100
        Public Const GL_LINES As Integer = &H1
        Public Const GL_POINTS As Integer = &H0
        Public Const GL_MODELVIEW As Integer = &H1700
        Public Const GL_PROJECTION As Integer = &H1701

        Private Shared Last_List As Integer

        Public Shared Sub glBegin(mode As Integer)
        End Sub
        Public Shared Sub glCallList(list As Integer)
        End Sub
        Public Shared Sub glClear(mask As Integer)
        End Sub
        Public Shared Sub glClearColor(red As Single, green As Single, blue As Single, alpha As Single)
        End Sub
        Public Shared Sub glColor3f(red As Single, green As Single, blue As Single)
        End Sub
        Public Shared Sub glDeleteLists(list As Integer, range As Integer)
        End Sub
        Public Shared Sub glEnd()
        End Sub
        ''' <summary>
        ''' Returns Last_List + range, the last name of the new block, where OpenGL returns its
        ''' first: after a call with range 1, a call with range 2 gives 3, not 2.
        ''' </summary>
        Public Shared Function glGenLists(range As Integer) As Integer
            Last_List = Last_List + range
            Return Last_List
        End Function
        Public Shared Sub glLineWidth(width As Single)
        End Sub
        Public Shared Sub glLoadIdentity()
        End Sub
        Public Shared Sub glMatrixMode(mode As Integer)
        End Sub
        Public Shared Sub glOrtho(left As Double, right As Double, bottom As Double, top As Double, zNear As Double, zFar As Double)
        End Sub
        Public Shared Sub glPointSize(size As Single)
        End Sub
        Public Shared Sub glPopMatrix()
        End Sub
        Public Shared Sub glPopName()
        End Sub
        Public Shared Sub glPushMatrix()
        End Sub
        Public Shared Sub glPushName(name As Integer)
        End Sub
        Public Shared Sub glRotatef(angle As Single, x As Single, y As Single, z As Single)
        End Sub
        Public Shared Sub glScalef(x As Single, y As Single, z As Single)
        End Sub
        Public Shared Sub glTranslatef(x As Single, y As Single, z As Single)
        End Sub
        Public Shared Sub glVertex3f(x As Single, y As Single, z As Single)
        End Sub
        Public Shared Sub glViewport(x As Integer, y As Integer, width As Integer, height As Integer)
        End Sub
    End Class
End Namespace
