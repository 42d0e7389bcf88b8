' Stand-in for the editor's kernel (LMHypKernelWrp11), a host program that can't be had here.
' The undo stack and the redraw of an object are one line each on standard output.
Namespace LMHypKernelWrp11

    Public Class CLMKernel
        Private m_language As String

        Public Sub New(ByVal language As String)
            m_language = language
        End Sub

        Public Sub GetAppliactionLanguage(ByRef language As String)
            language = m_language
        End Sub

        Public Sub PushUndoModifyObject(ByVal obj As CLMObject, ByVal flag As Boolean)
            Console.WriteLine("PushUndoModifyObject " & obj.objectname)
        End Sub

        Public Sub ReflectPropertyChange(ByVal objectname As String)
            Console.WriteLine("ReflectPropertyChange " & objectname)
        End Sub
    End Class

    Public Class CLMObject
        Public objectname As String
        Private m_kernel As CLMKernel

        Public Sub New(ByVal name As String, ByVal kernel As CLMKernel)
            objectname = name
            m_kernel = kernel
        End Sub

        Public Sub GetKernel(ByRef kernel As CLMKernel)
            kernel = m_kernel
        End Sub
    End Class

End Namespace
