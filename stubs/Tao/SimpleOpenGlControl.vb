' Stands in for Tao.Platform.Windows.SimpleOpenGlControl of the Tao Framework: a plain control holding the
' settings the OneDisplay designer gives it. The OpenGL renderer is not rebuilt: no GL context, no drawing.
Imports System.Windows.Forms

Namespace Tao.Platform.Windows

    Public Class SimpleOpenGlControl
        Inherits UserControl

        Public Property AccumBits As Byte
        Public Property AutoCheckErrors As Boolean
        Public Property AutoFinish As Boolean
        Public Property AutoMakeCurrent As Boolean
        Public Property AutoSwapBuffers As Boolean
        Public Property ColorBits As Byte
        Public Property DepthBits As Byte
        Public Property StencilBits As Byte

    End Class

End Namespace
