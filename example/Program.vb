Imports LMPopup

''' <summary>
''' Does the editor's part: opens the options tab of a new popup beside its property grid.
''' </summary>
Module Program
    Sub Main()
        Dim kernel As New LMHypKernelWrp11.CLMKernel("en-US")
        Dim obj As New LMHypKernelWrp11.CLMObject("Popup1", kernel)
        Dim popup As New OBJPopup()

        Dim tab As New TabPopup(popup, obj)
        tab.Init()
        tab.Dock = DockStyle.Fill

        Dim grid As New PropertyGrid With {.Dock = DockStyle.Right, .Width = 300}
        grid.SelectedObject = New PopupPropertyClass(obj, popup)

        Dim form As New Form With {.Text = "LMPopup: Popup1", .Width = 1000, .Height = 340}
        form.Controls.Add(tab)
        form.Controls.Add(grid)
        Application.Run(form)
    End Sub
End Module
