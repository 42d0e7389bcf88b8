' A WinForms tab that shows the settings of one popup object and writes the user's edits back into
' it. The constructor gets the kernel and splits the application language. Init copies the stored
' values into the controls once, and Reset binds the tab to another popup and runs Init again.
' Each change handler asks the kernel to push an undo record before it writes the matching
' OBJPopup field, and the handlers that change the caption, size, colours, gradient or title also
' call ReflectPropertyChange with the object's name. Text boxes commit on Enter or when they lose
' focus, and go back to the stored value on Escape.
Imports LMWebCreatorKernelRes11.VBHelpers

Public Class TabPopup
    Public m_objwrp As LMHypKernelWrp11.CLMObject
    Public m_Popup As OBJPopup
    Public m_kernel As LMHypKernelWrp11.CLMKernel
    Public lang As String
    Public slang As String
    'my members
    Private m_blnInitDone As Boolean = False

    Dim ResMan As System.Resources.ResourceManager = New System.Resources.ResourceManager("LMPopup.strings", Me.GetType().Assembly)

    Public Sub New(objmanage As OBJPopup, obj As LMHypKernelWrp11.CLMObject)
        MyBase.New()

        'my Init
        m_Popup = objmanage
        m_objwrp = obj

        ' GetKernel fills m_kernel through its argument, so it must run before the language lookup
        ' and before LMInitControls, which both use the kernel.
        m_objwrp.GetKernel(m_kernel)

        Dim language As String
        m_kernel.GetAppliactionLanguage(language)
        ' The language code is split on the hyphen, so "fr-FR" gives lang "fr" and slang "FR". A
        ' code with no hyphen leaves split with one element, and split(1) then throws
        ' IndexOutOfRangeException.
        Dim split() As String = language.Split(New Char() {"-"c})
        lang = split(0)
        slang = split(1)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' This runs after InitializeComponent because Me.Controls is only filled once the designer
        ' code has created the controls.
        LMInitControls(Me.Controls, m_kernel)
    End Sub

    ''' <summary>
    ''' Runs only once per binding. Because m_blnInitDone is set after FillPopupTab, the
    ''' CheckedChanged and SelectedIndexChanged events raised while the controls are filled leave
    ''' early, so filling neither pushes undo records nor writes values back.
    ''' </summary>
    Public Sub Init()
        If m_blnInitDone Then
            Exit Sub
        End If

        ' The colour controls get the kernel here, before FillPopupTab assigns their Couleur
        ' values.
        UcLibBackgroundColor1.Init(m_kernel)
        UcLibBackgroundColor2.Init(m_kernel)

        FillPopupTab()

        m_blnInitDone = True
    End Sub

    ''' <summary>
    ''' The flag is cleared first so that Init refills the tab for the new popup. m_kernel keeps the
    ''' kernel taken in the constructor.
    ''' </summary>
    Public Sub Reset(objmanage As OBJPopup, obj As LMHypKernelWrp11.CLMObject)
        m_blnInitDone = False
        m_Popup = objmanage
        m_objwrp = obj
        Init()
    End Sub

    ''' <summary>
    ''' The combo is refilled from the popup's effect list, and then the first item whose m_effect
    ''' equals the stored name is selected. If no item matches, the selection stays as FillCombo
    ''' left it. Each item is read as an OBJPopup.jQueryEffect.
    ''' </summary>
    Private Sub SetEffect(ByVal ComboEffect As ComboBox, effect As String)
        m_Popup.m_ListjQueryEffects.FillCombo(ComboEffect)

        For i As Integer = 0 To ComboEffect.Items.Count - 1
            Dim eff As OBJPopup.jQueryEffect
            eff = ComboEffect.Items(i)
            If eff.m_effect = effect Then
                ComboEffect.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub setGradientVisibility()
        ' Style index 0 hides the second colour picker. Any other index shows it.
        If m_Popup.m_GradientStyle = 0 Then
            UcLibBackgroundColor2.Visible = False
        Else
            UcLibBackgroundColor2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Numbers are assigned to the Text properties by implicit conversion to string, so a max width
    ''' of 800 shows as "800".
    ''' </summary>
    Private Sub FillPopupTab()
        TextTitle.Text = m_Popup.m_popuptitle
        CheckModal.Checked = m_Popup.m_modal
        CheckCaption.Checked = m_Popup.m_caption
        CheckMoveable.Checked = m_Popup.m_moveable
        CheckSizeable.Checked = m_Popup.m_sizeable
        TextOpacity.Text = m_Popup.m_modalopacity
        CheckCenter.Checked = m_Popup.m_center
        TextMinWidth.Text = m_Popup.m_popopMinSize.Width
        TextMinHeight.Text = m_Popup.m_popopMinSize.Height
        TextMaxWidth.Text = m_Popup.m_popopMaxSize.Width
        TextMaxHeight.Text = m_Popup.m_popopMaxSize.Height
        CheckCloseOnEscape.Checked = m_Popup.m_closeonescape
        CheckCloseClickOutside.Checked = m_Popup.m_closeclickoutside

        UcLibBackgroundColor1.Couleur = m_Popup.m_BackgroundColor1
        ' PanelGradient is always shown, and setGradientVisibility below decides only whether the
        ' second colour is visible.
        PanelGradient.Visible = True
        UcLibBackgroundColor2.Couleur = m_Popup.m_BackgroundColor2
        ' The stored style is used directly as the combo index, so it must fall within the combo's
        ' item range.
        cbBodyGradientStyle.SelectedIndex = m_Popup.m_GradientStyle
        setGradientVisibility()

        SetEffect(ComboOpenEffect, m_Popup.m_EffectOpen)
        TextOpenEffectDuration.Text = m_Popup.m_EffectOpenDuration
        SetEffect(ComboCloseEffect, m_Popup.m_EffectClose)
        TextCloseEffectDuration.Text = m_Popup.m_EffectCloseDuration

        ' The two panels are enabled here from the checkbox states because the CheckedChanged
        ' handlers skip this step while m_blnInitDone is still False.
        PanelModal.Enabled = CheckModal.Checked
        PanelWindowSize.Enabled = CheckSizeable.Checked
    End Sub

    Private Sub CheckModal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckModal.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        ' The panel follows the checkbox at once. The undo record is pushed before the field
        ' changes, so it keeps the old modal value.
        PanelModal.Enabled = CheckModal.Checked

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_modal = CheckModal.Checked
    End Sub

    ''' <summary>
    ''' Enter commits by calling the LostFocus handler directly; its arguments are not read, so
    ''' passing Nothing is harmless. Escape puts back the stored value and moves the caret to the
    ''' end. Other keys only edit the text.
    ''' </summary>
    Private Sub TextOpacity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextOpacity.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextOpacity_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextOpacity.Text = m_Popup.m_modalopacity
            TextOpacity.SelectionStart = TextOpacity.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The value is compared first so that no undo record is pushed when nothing changed. With a
    ''' stored 50, the text "50" exits, "70" pushes undo and stores 70, and "70.6" stores 71 because
    ''' CInt rounds. Text such as "abc" makes CInt throw, the empty Catch swallows the error, and
    ''' the stored value stays. This handler has no init check because focus is not lost while the
    ''' tab is filled.
    ''' </summary>
    Private Sub TextOpacity_LostFocus(sender As Object, e As EventArgs) Handles TextOpacity.LostFocus
        Try
            If m_Popup.m_modalopacity = CInt(TextOpacity.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_modalopacity = CInt(TextOpacity.Text)
        Catch
        End Try
    End Sub

    Private Sub CheckCaption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckCaption.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        ' Unlike the modal setting, a caption change is also reported through
        ' ReflectPropertyChange.
        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_caption = CheckCaption.Checked
        m_kernel.ReflectPropertyChange(m_objwrp.objectname)
    End Sub

    Private Sub CheckMoveable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckMoveable.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_moveable = CheckMoveable.Checked
    End Sub

    Private Sub CheckSizeable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckSizeable.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        ' PanelWindowSize is usable only while the popup can be resized.
        PanelWindowSize.Enabled = CheckSizeable.Checked
        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_sizeable = CheckSizeable.Checked
        m_kernel.ReflectPropertyChange(m_objwrp.objectname)
    End Sub

    Private Sub CheckCloseOnEscape_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckCloseOnEscape.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        ' This handler and the next two push undo and store the value without calling
        ' ReflectPropertyChange.
        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_closeonescape = CheckCloseOnEscape.Checked
    End Sub

    Private Sub CheckCloseClickOutside_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckCloseClickOutside.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_closeclickoutside = CheckCloseClickOutside.Checked
    End Sub

    Private Sub CheckCenter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckCenter.CheckedChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_center = CheckCenter.Checked
    End Sub

    Private Sub TextMinWidth_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextMinWidth.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextMinWidth_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextMinWidth.Text = m_Popup.m_popopMinSize.Width
            TextMinWidth.SelectionStart = TextMinWidth.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' This uses the same compare, push undo, then store pattern as the opacity box. Invalid text
    ''' leaves the width unchanged.
    ''' </summary>
    Private Sub TextMinWidth_LostFocus(sender As Object, e As EventArgs) Handles TextMinWidth.LostFocus
        Try
            If m_Popup.m_popopMinSize.Width = CInt(TextMinWidth.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_popopMinSize.Width = CInt(TextMinWidth.Text)
        Catch
        End Try
    End Sub

    Private Sub TextMinHeight_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextMinHeight.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextMinHeight_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextMinHeight.Text = m_Popup.m_popopMinSize.Height
            TextMinHeight.SelectionStart = TextMinHeight.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The height is committed the same way as the width. Nothing here checks the minimum against
    ''' the maximum.
    ''' </summary>
    Private Sub TextMinHeight_LostFocus(sender As Object, e As EventArgs) Handles TextMinHeight.LostFocus
        Try
            If m_Popup.m_popopMinSize.Height = CInt(TextMinHeight.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_popopMinSize.Height = CInt(TextMinHeight.Text)
        Catch
        End Try
    End Sub

    Private Sub TextMaxWidth_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextMaxWidth.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextMaxWidth_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextMaxWidth.Text = m_Popup.m_popopMaxSize.Width
            TextMaxWidth.SelectionStart = TextMaxWidth.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The maximum width follows the same pattern. Any integer that CInt accepts is stored,
    ''' including zero and negative values.
    ''' </summary>
    Private Sub TextMaxWidth_LostFocus(sender As Object, e As EventArgs) Handles TextMaxWidth.LostFocus
        Try
            If m_Popup.m_popopMaxSize.Width = CInt(TextMaxWidth.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_popopMaxSize.Width = CInt(TextMaxWidth.Text)
        Catch
        End Try
    End Sub

    Private Sub TextMaxHeight_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextMaxHeight.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextMaxHeight_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextMaxHeight.Text = m_Popup.m_popopMaxSize.Height
            TextMaxHeight.SelectionStart = TextMaxHeight.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The maximum height follows the same pattern as the other size boxes.
    ''' </summary>
    Private Sub TextMaxHeight_LostFocus(sender As Object, e As EventArgs) Handles TextMaxHeight.LostFocus
        Try
            If m_Popup.m_popopMaxSize.Height = CInt(TextMaxHeight.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_popopMaxSize.Height = CInt(TextMaxHeight.Text)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each colour picker raises SettingChanged. The new Couleur is stored after the undo push and
    ''' then reported to the kernel.
    ''' </summary>
    Private Sub UcLibBackgroundColor1_SettingChanged() Handles UcLibBackgroundColor1.SettingChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_BackgroundColor1 = UcLibBackgroundColor1.Couleur
        m_kernel.ReflectPropertyChange(m_objwrp.objectname)
    End Sub

    Private Sub UcLibBackgroundColor2_SettingChanged() Handles UcLibBackgroundColor2.SettingChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_BackgroundColor2 = UcLibBackgroundColor2.Couleur
        m_kernel.ReflectPropertyChange(m_objwrp.objectname)
    End Sub

    ''' <summary>
    ''' The style is written back first, and the visibility refresh then hides or shows the second
    ''' colour picker to match.
    ''' </summary>
    Private Sub cbBodyGradientStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBodyGradientStyle.SelectedIndexChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        m_Popup.m_GradientStyle = cbBodyGradientStyle.SelectedIndex
        m_kernel.ReflectPropertyChange(m_objwrp.objectname)
        setGradientVisibility()
    End Sub

    Private Sub TextOpenEffectDuration_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextOpenEffectDuration.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextOpenEffectDuration_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextOpenEffectDuration.Text = m_Popup.m_EffectOpenDuration
            TextOpenEffectDuration.SelectionStart = TextOpenEffectDuration.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The duration is parsed with CInt like the size boxes. Text that does not parse is ignored
    ''' and the stored duration stays.
    ''' </summary>
    Private Sub TextOpenEffectDuration_LostFocus(sender As Object, e As EventArgs) Handles TextOpenEffectDuration.LostFocus
        Try
            If m_Popup.m_EffectOpenDuration = CInt(TextOpenEffectDuration.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_EffectOpenDuration = CInt(TextOpenEffectDuration.Text)
        Catch

        End Try
    End Sub

    Private Sub TextCloseEffectDuration_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextCloseEffectDuration.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextCloseEffectDuration_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextCloseEffectDuration.Text = m_Popup.m_EffectCloseDuration
            TextCloseEffectDuration.SelectionStart = TextCloseEffectDuration.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The close duration uses the same pattern as the open duration.
    ''' </summary>
    Private Sub TextCloseEffectDuration_LostFocus(sender As Object, e As EventArgs) Handles TextCloseEffectDuration.LostFocus
        Try
            If m_Popup.m_EffectCloseDuration = CInt(TextCloseEffectDuration.Text) Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_EffectCloseDuration = CInt(TextCloseEffectDuration.Text)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The selected item is read as a jQueryEffect, and only its m_effect name is stored on the
    ''' popup.
    ''' </summary>
    Private Sub ComboOpenEffect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboOpenEffect.SelectedIndexChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        Dim eff As OBJPopup.jQueryEffect
        eff = ComboOpenEffect.SelectedItem
        m_Popup.m_EffectOpen = eff.m_effect
    End Sub

    Private Sub ComboCloseEffect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCloseEffect.SelectedIndexChanged
        If Not m_blnInitDone Then Exit Sub

        m_kernel.PushUndoModifyObject(m_objwrp, False)
        Dim eff As OBJPopup.jQueryEffect
        eff = ComboCloseEffect.SelectedItem
        m_Popup.m_EffectClose = eff.m_effect
    End Sub

    Private Sub TextTitle_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextTitle.KeyUp
        If e.KeyCode = Keys.Enter Then
            TextTitle_LostFocus(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.Escape Then
            TextTitle.Text = m_Popup.m_popuptitle
            TextTitle.SelectionStart = TextTitle.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' The title is compared as a string, so any text is accepted, including an empty one. The
    ''' kernel is told so the shown title can update.
    ''' </summary>
    Private Sub TextTitle_LostFocus(sender As Object, e As EventArgs) Handles TextTitle.LostFocus
        Try
            If m_Popup.m_popuptitle = TextTitle.Text Then Exit Sub

            m_kernel.PushUndoModifyObject(m_objwrp, False)
            m_Popup.m_popuptitle = Me.TextTitle.Text
            m_kernel.ReflectPropertyChange(m_objwrp.objectname)
        Catch
        End Try
    End Sub

End Class
