' Stand-in for the editor's KernelManageObject base of every object's model, a host program that can't be had here.
Namespace KernelManageObject

    Public Class CLMManageObject
    End Class

End Namespace
