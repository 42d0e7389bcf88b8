' Stand-in for the editor's shared library LMWebCreatorKernelRes11, a host program that can't be had here.
Namespace LMWebCreatorKernelRes11

    Public Module VBHelpers
        ' The editor's own set-up of a tab's controls: here they stay as the designer made them.
        Public Sub LMInitControls(ByVal controls As Control.ControlCollection, ByVal kernel As LMHypKernelWrp11.CLMKernel)
        End Sub
    End Module

    Public Class CLink
    End Class

    Public Class ClassBasePropertiesObject
        Public m_ObjectBase As LMHypKernelWrp11.CLMObject

        Public Sub SetObjectBase(ByVal obj As LMHypKernelWrp11.CLMObject)
            m_ObjectBase = obj
        End Sub

        Public Property Delai_App As String
        Public Property Delai_DisApp As String
        Public Property Effect As String
        Public Property Link As CLink
        Public Property ToolTip As String
        Public Property RollOver As String
        Public Property Event_Action As String
    End Class

    ''' <summary>
    ''' A small colour chooser: the control's Text as a label, and an editable combo of the palette
    ''' entries, where a colour may also be typed as #RRGGBB.
    ''' </summary>
    Public Class UCLibColorCombo
        Inherits UserControl

        Public Event SettingChanged()

        Private m_label As New Label With {.AutoSize = True, .Top = 3}
        Private WithEvents m_combo As New ComboBox
        Private m_couleur As String = ""

        Public Property CheckBoxTrans As Boolean
        Public Property HideTrans As Boolean
        Public Property NoPalette As Boolean

        Public Sub New()
            Controls.Add(m_label)
            Controls.Add(m_combo)
        End Sub

        Public Sub Init(ByVal kernel As LMHypKernelWrp11.CLMKernel)
            m_combo.Items.Clear()
            For i As Integer = 1 To 5
                m_combo.Items.Add("GlobalColor" & i)
            Next
        End Sub

        Public Overrides Property Text As String
            Get
                Return m_label.Text
            End Get
            Set(ByVal value As String)
                m_label.Text = value
            End Set
        End Property

        Public Property LabelOffsetX As Integer
            Get
                Return m_label.Left
            End Get
            Set(ByVal value As Integer)
                m_label.Left = value
            End Set
        End Property

        Public Property ComboOffsetX As Integer
            Get
                Return m_combo.Left
            End Get
            Set(ByVal value As Integer)
                m_combo.Left = value
                FitCombo()
            End Set
        End Property

        Public Property Couleur As String
            Get
                Return m_couleur
            End Get
            Set(ByVal value As String)
                m_combo.Text = value
                CommitColour()
            End Set
        End Property

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            FitCombo()
        End Sub

        ' The combo fills the width right of ComboOffsetX.
        Private Sub FitCombo()
            m_combo.Width = Math.Max(20, Width - m_combo.Left)
        End Sub

        ' A colour picked from the list, or typed and left or confirmed with Enter, becomes the colour.
        Private Sub CommitColour() Handles m_combo.SelectedIndexChanged, m_combo.Leave
            If m_combo.Text = m_couleur Then Exit Sub
            m_couleur = m_combo.Text
            RaiseEvent SettingChanged()
        End Sub

        Private Sub m_combo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles m_combo.KeyUp
            If e.KeyCode = Keys.Enter Then CommitColour()
        End Sub
    End Class

End Namespace
