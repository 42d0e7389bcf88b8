Imports System.Reflection
Imports LMHypKernelWrp11

''' <summary>
''' The options tab as the editor joins it: a kernel, an object on it, a popup, New TabPopup, Init.
''' The kernel stand-in prints a line for each undo step and redraw.
''' </summary>
Public Class TabPopupTests
    ''' <summary>
    ''' The exact line the kernel's undo step writes for the object named Popup1, so a test can
    ''' compare the captured output line for line.
    ''' </summary>
    Private Const Undo As String = "PushUndoModifyObject Popup1"
    Private Const Redraw As String = "ReflectPropertyChange Popup1"
    ''' <summary>
    ''' Collects everything written to the console. The constructor redirects Console to it, so each
    ''' kernel call a tab edit triggers becomes one line here that Calls can read back.
    ''' </summary>
    Private ReadOnly m_out As New IO.StringWriter
    Private ReadOnly m_obj As New CLMObject("Popup1", New CLMKernel("en-US"))
    Private ReadOnly m_popup As New OBJPopup
    Private m_tab As TabPopup

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts with its own empty
        ' writer.
        Console.SetOut(m_out)
    End Sub

    ''' <summary>
    ''' Init must follow the constructor. InitRunsOnceAndResetRefillsFromAnotherPopup checks that a
    ''' second Init leaves the controls as they were.
    ''' </summary>
    Private Sub Open()
        m_tab = New TabPopup(m_popup, m_obj)
        m_tab.Init()
    End Sub

    ''' <summary>
    ''' Searches nested panels too and takes the first match, throwing if the name is absent.
    ''' Returning Object lets the tests late-bind .Text, .Checked or .SelectedItem on whatever
    ''' control type comes back.
    ''' </summary>
    Private Function Ctl(ByVal name As String) As Object
        Return m_tab.Controls.Find(name, True)(0)
    End Function

    ''' <summary>The kernel's lines since the last call.</summary>
    Private Function Calls() As String()
        ' Splitting on both CR and LF and dropping empty entries turns "A" CRLF "B" CRLF into
        ' {"A", "B"} with no blank items. Clearing the builder afterwards makes the next call see
        ' only new lines.
        Dim lines = m_out.ToString().Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        m_out.GetStringBuilder().Clear()
        Return lines
    End Function

    Private Shared Sub Raise(ByVal box As Control, ByVal method As String, ByVal e As EventArgs)
        ' OnKeyUp and OnLostFocus are protected, so reflection calls them directly. Real key
        ' presses and focus changes would need a shown window with input focus.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
    End Sub

    <Fact>
    Public Sub OpeningFillsEveryControlWithoutUndo()
        ' Each value differs from its default and from its neighbours, so a control wired to the
        ' wrong field would show up.
        With m_popup
            .m_popuptitle = "Offers" : .m_modal = False : .m_caption = True : .m_moveable = False : .m_sizeable = True
            .m_center = False : .m_closeonescape = True : .m_closeclickoutside = True : .m_modalopacity = 70
            .m_popopMinSize = New Drawing.Size(120, 80) : .m_popopMaxSize = New Drawing.Size(640, 480)
            .m_BackgroundColor1 = "GlobalColor3" : .m_BackgroundColor2 = "#FF0000" : .m_GradientStyle = 0
            .m_EffectOpen = "bounce" : .m_EffectClose = "explode" : .m_EffectOpenDuration = 250 : .m_EffectCloseDuration = 900
        End With
        Open()

        ' Numbers are compared as the text shown, for example 70 as "70".
        Assert.Equal({"Offers", "70", "120", "80", "640", "480", "250", "900"},
                     {"TextTitle", "TextOpacity", "TextMinWidth", "TextMinHeight", "TextMaxWidth", "TextMaxHeight", "TextOpenEffectDuration", "TextCloseEffectDuration"}.Select(Function(n) Ctl(n).Text))
        Assert.Equal({False, True, False, True, False, True, True},
                     {"CheckModal", "CheckCaption", "CheckMoveable", "CheckSizeable", "CheckCenter", "CheckCloseOnEscape", "CheckCloseClickOutside"}.Select(Function(n) Ctl(n).Checked))
        Assert.Equal("GlobalColor3", m_tab.UcLibBackgroundColor1.Couleur)
        Assert.Equal("#FF0000", m_tab.UcLibBackgroundColor2.Couleur)
        Assert.Equal(0, Ctl("cbBodyGradientStyle").SelectedIndex)
        ' Gradient style 0 is a plain background, so the second colour is expected to be hidden.
        Assert.False(m_tab.UcLibBackgroundColor2.Visible)
        Assert.Equal("bounce", Ctl("ComboOpenEffect").SelectedItem.m_effect)
        Assert.Equal("explode", Ctl("ComboCloseEffect").SelectedItem.m_effect)
        ' m_modal False should disable the modal panel, and m_sizeable True should enable the size
        ' panel.
        Assert.False(Ctl("PanelModal").Enabled)
        Assert.True(Ctl("PanelWindowSize").Enabled)
        ' Filling the controls on opening must not push an undo step or ask for a redraw.
        Assert.Empty(Calls())
    End Sub

    ''' <summary>
    ''' redrawn says whether a redraw line follows the undo line. panel names a container whose
    ''' Enabled should follow the box, or Nothing.
    ''' </summary>
    <Theory>
    <InlineData("CheckModal", "m_modal", False, "PanelModal")>
    <InlineData("CheckCaption", "m_caption", True, Nothing)>
    <InlineData("CheckMoveable", "m_moveable", False, Nothing)>
    <InlineData("CheckSizeable", "m_sizeable", True, "PanelWindowSize")>
    <InlineData("CheckCenter", "m_center", False, Nothing)>
    <InlineData("CheckCloseOnEscape", "m_closeonescape", False, Nothing)>
    <InlineData("CheckCloseClickOutside", "m_closeclickoutside", False, Nothing)>
    Public Sub CheckBoxEditPushesUndoAndWritesItsField(ByVal box As String, ByVal field As String, ByVal redrawn As Boolean, ByVal panel As String)
        Open()
        ' The array is built once before the loop, so from Checked True it runs {False, True}: one
        ' change, then the way back.
        For Each value In {Not Ctl(box).Checked, Ctl(box).Checked}
            Ctl(box).Checked = value
            ' The named public field is read through reflection and must hold the new state at
            ' once.
            Assert.Equal(value, GetType(OBJPopup).GetField(field).GetValue(m_popup))
            Assert.Equal(If(redrawn, {Undo, Redraw}, {Undo}), Calls())
            If panel IsNot Nothing Then Assert.Equal(value, Ctl(panel).Enabled)
        Next
    End Sub

    ''' <summary>
    ''' The Integer fields convert implicitly to String here, so 123 stored compares equal to "123".
    ''' </summary>
    Private Function Stored(ByVal box As String) As String
        Select Case box
            Case "TextTitle" : Return m_popup.m_popuptitle
            Case "TextOpacity" : Return m_popup.m_modalopacity
            Case "TextMinWidth" : Return m_popup.m_popopMinSize.Width
            Case "TextMinHeight" : Return m_popup.m_popopMinSize.Height
            Case "TextMaxWidth" : Return m_popup.m_popopMaxSize.Width
            Case "TextMaxHeight" : Return m_popup.m_popopMaxSize.Height
            Case "TextOpenEffectDuration" : Return m_popup.m_EffectOpenDuration
            Case Else : Return m_popup.m_EffectCloseDuration
        End Select
    End Function

    <Theory>
    <InlineData("TextTitle", True)>
    <InlineData("TextOpacity", False)>
    <InlineData("TextMinWidth", False)>
    <InlineData("TextMinHeight", False)>
    <InlineData("TextMaxWidth", False)>
    <InlineData("TextMaxHeight", False)>
    <InlineData("TextOpenEffectDuration", False)>
    <InlineData("TextCloseEffectDuration", False)>
    Public Sub TextBoxEditCommitsOnEnterOrLeavingAndEscapeRestores(ByVal name As String, ByVal redrawn As Boolean)
        Open()
        Dim box As TextBox = Ctl(name)
        ' The lines expected for one commit. Only the title also causes a redraw.
        Dim once = If(redrawn, {Undo, Redraw}, {Undo})

        box.Text = "123"
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal("123", Stored(name))
        Assert.Equal(once, Calls())

        ' Leaving the box with unchanged text must push nothing, so a commit happens only when the
        ' text differs from what is stored.
        Raise(box, "OnLostFocus", EventArgs.Empty)
        Assert.Empty(Calls())

        box.Text = "456"
        Raise(box, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("456", Stored(name))
        Assert.Equal(once, Calls())

        ' Only the numeric boxes get this check. Text that is not a number, such as "abc", leaves
        ' 456 stored and pushes no undo.
        If Not redrawn Then
            box.Text = "abc"
            Raise(box, "OnKeyUp", New KeyEventArgs(Keys.Enter))
            Assert.Equal("456", Stored(name))
            Assert.Empty(Calls())
        End If

        box.Text = "789"
        ' Escape puts the last committed value back in the box and writes nothing.
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Assert.Equal("456", box.Text)
        Assert.Equal("456", Stored(name))
        Assert.Empty(Calls())
    End Sub

    <Fact>
    Public Sub ColourAndGradientStyleEditsWriteUndoAndRedraw()
        Open()
        ' The Couleur setter commits through the colour control's own handler, which raises
        ' SettingChanged for the tab.
        m_tab.UcLibBackgroundColor1.Couleur = "GlobalColor4"
        Assert.Equal("GlobalColor4", m_popup.m_BackgroundColor1)
        Assert.Equal({Undo, Redraw}, Calls())
        m_tab.UcLibBackgroundColor2.Couleur = "#00FF00"
        Assert.Equal("#00FF00", m_popup.m_BackgroundColor2)
        Assert.Equal({Undo, Redraw}, Calls())

        ' Counting down from 4 makes each selection differ from the one before, starting from the
        ' default 0. Colour 2 should be visible only while the style is above 0.
        For style As Integer = 4 To 0 Step -1
            Ctl("cbBodyGradientStyle").SelectedIndex = style
            Assert.Equal(style, m_popup.m_GradientStyle)
            Assert.Equal({Undo, Redraw}, Calls())
            Assert.Equal(style > 0, m_tab.UcLibBackgroundColor2.Visible)
        Next
    End Sub

    <Fact>
    Public Sub PickingAnEffectStoresItsName()
        Open()
        ' By the order of m_ListjQueryEffects, index 13 is "slide" and index 0 is "blind". Each
        ' pick gives an undo without a redraw.
        Ctl("ComboOpenEffect").SelectedIndex = 13
        Ctl("ComboCloseEffect").SelectedIndex = 0
        Assert.Equal("slide", m_popup.m_EffectOpen)
        Assert.Equal("blind", m_popup.m_EffectClose)
        Assert.Equal({Undo, Undo}, Calls())
    End Sub

    <Fact>
    Public Sub InitRunsOnceAndResetRefillsFromAnotherPopup()
        Open()
        m_popup.m_popuptitle = "Changed"
        m_tab.Init()
        Assert.Equal("Popup", Ctl("TextTitle").Text)

        Dim other As New OBJPopup With {.m_popuptitle = "Second", .m_modal = False, .m_GradientStyle = 3, .m_EffectOpen = "clip"}
        ' Reset binds the tab to another popup and refills every control, and that refill pushes
        ' no undo.
        m_tab.Reset(other, m_obj)
        Assert.Equal("Second", Ctl("TextTitle").Text)
        Assert.False(Ctl("CheckModal").Checked)
        Assert.False(Ctl("PanelModal").Enabled)
        Assert.Equal(3, Ctl("cbBodyGradientStyle").SelectedIndex)
        Assert.True(m_tab.UcLibBackgroundColor2.Visible)
        Assert.Equal("clip", Ctl("ComboOpenEffect").SelectedItem.m_effect)
        Assert.Empty(Calls())

        ' After Reset, edits must go to the new popup, so the first one keeps its default True.
        Ctl("CheckCenter").Checked = False
        Assert.False(other.m_center)
        Assert.True(m_popup.m_center)
    End Sub
End Class

Public Class PopupPropertyClassTests
    <Fact>
    Public Sub HidesTheInheritedSettingsAndKeepsThePopup()
        Dim obj As New CLMObject("Popup1", New CLMKernel("en-US"))
        Dim popup As New OBJPopup
        Dim props As New PopupPropertyClass(obj, popup)
        ' The constructor keeps the given popup itself, not a copy.
        Assert.Same(popup, props.m_Popup)

        ' Filtering by Browsable Yes leaves only the properties a PropertyGrid would list, and
        ' none of the seven inherited settings may be among them.
        Dim shown = TypeDescriptor.GetProperties(props, {BrowsableAttribute.Yes})
        For Each name In {"Delai_App", "Delai_DisApp", "Effect", "Link", "ToolTip", "RollOver", "Event_Action"}
            Assert.Null(shown.Find(name, False))
            Dim value As Object = If(name = "Link", New LMWebCreatorKernelRes11.CLink, name & " value")
            GetType(LMWebCreatorKernelRes11.ClassBasePropertiesObject).GetProperty(name).SetValue(props, value)
            ' A value set through the base property must come back through the derived class's own
            ' property of that name, so both share one value.
            Assert.Same(value, GetType(PopupPropertyClass).GetProperty(name, BindingFlags.DeclaredOnly Or BindingFlags.Public Or BindingFlags.Instance).GetValue(props))
        Next

        ' Passing a manage object that is not an OBJPopup must fail with a cast error.
        Assert.Throws(Of InvalidCastException)(Function() New PopupPropertyClass(obj, New KernelManageObject.CLMManageObject))
    End Sub
End Class
