' Wraps a popup object for display in a property grid, reusing the inherited property set but
' hiding entries that do not apply to popups. The constructor registers the kernel object with the
' base class and keeps the managing object, and each hidden property reads straight through to its
' base value.
Option Strict Off
Option Explicit On

Imports LMHypKernelWrp11
Imports LMWebCreatorKernelRes11

Public Class PopupPropertyClass
	Inherits ClassBasePropertiesObject

    Public m_Popup As OBJPopup = Nothing

    Public Sub New(ByVal objet As LMHypKernelWrp11.CLMObject, ByVal manobjet As KernelManageObject.CLMManageObject)
        SetObjectBase(objet)
        ' Option Strict Off lets this assignment narrow the managing object to OBJPopup, so a
        ' mismatch shows up only at runtime.
        m_Popup = manobjet
    End Sub

    ''' <summary>
    ''' Redeclaring the inherited property with Browsable(False) hides it from the property grid,
    ''' while code using this type still gets the base value; the properties below follow the same
    ''' pattern.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property Delai_App() As String
        Get
            Return MyBase.Delai_App
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property Delai_DisApp() As String
        Get
            Return MyBase.Delai_DisApp
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property Effect() As String
        Get
            Return MyBase.Effect
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property Link() As CLink
        Get
            Return MyBase.Link
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property ToolTip() As String
        Get
            Return MyBase.ToolTip
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property RollOver() As String
        Get
            Return MyBase.RollOver
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads ReadOnly Property Event_Action() As String
        Get
            Return MyBase.Event_Action
        End Get
    End Property

End Class
