' Stand-in for the Tao Framework's Tao.Platform.Windows.SimpleOpenGlControl, an OpenGL rendering
' control that no package registry serves. It is a plain UserControl with the members the program
' sets and calls; it creates no OpenGL context and draws nothing of its own.
Namespace Tao.Platform.Windows
    Public Class SimpleOpenGlControl
        Inherits System.Windows.Forms.UserControl

        Public Property AccumBits As Byte
        Public Property AutoCheckErrors As Boolean
        Public Property AutoFinish As Boolean
        Public Property AutoMakeCurrent As Boolean
        Public Property AutoSwapBuffers As Boolean
        Public Property ColorBits As Byte
        Public Property DepthBits As Byte
        Public Property StencilBits As Byte
        Public Property VSync As Boolean

        Public Sub InitializeContexts()
        End Sub
    End Class
End Namespace
