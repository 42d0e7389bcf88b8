''' <summary>
''' The model of one popup object: the settings that its options tab shows and edits.
''' </summary>
Public Class OBJPopup
    Inherits KernelManageObject.CLMManageObject

    Public m_popuptitle As String = "Popup"
    Public m_modal As Boolean = True
    Public m_caption As Boolean = True
    Public m_moveable As Boolean = True
    Public m_sizeable As Boolean = True
    Public m_center As Boolean = True
    Public m_closeonescape As Boolean = True
    Public m_closeclickoutside As Boolean = False
    Public m_modalopacity As Integer = 50
    Public m_popopMinSize As New Size(150, 100)
    Public m_popopMaxSize As New Size(800, 600)
    Public m_BackgroundColor1 As String = "GlobalColor1"
    Public m_BackgroundColor2 As String = "GlobalColor2"
    ''' <summary>0 is a plain background, 1 to 4 the gradient directions of the style combo.</summary>
    Public m_GradientStyle As Integer = 0
    Public m_EffectOpen As String = "fade"
    Public m_EffectClose As String = "fade"
    Public m_EffectOpenDuration As Integer = 400
    Public m_EffectCloseDuration As Integer = 400

    Public m_ListjQueryEffects As New jQueryEffectList From {"blind", "bounce", "clip", "drop", "explode", "fade", "fold",
        "highlight", "puff", "pulsate", "scale", "shake", "size", "slide"}

    ''' <summary>
    ''' One jQuery UI effect, as an item of an effect combo, which shows its name.
    ''' </summary>
    Public Class jQueryEffect
        Public m_effect As String

        Public Overrides Function ToString() As String
            Return m_effect
        End Function
    End Class

    ''' <summary>
    ''' The names of the jQuery UI effects.
    ''' </summary>
    Public Class jQueryEffectList
        Inherits List(Of String)

        Public Sub FillCombo(ByVal combo As ComboBox)
            combo.Items.Clear()
            For Each name As String In Me
                combo.Items.Add(New jQueryEffect With {.m_effect = name})
            Next
        End Sub
    End Class
End Class
