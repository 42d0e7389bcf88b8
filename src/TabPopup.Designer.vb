<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabPopup
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextTitle As System.Windows.Forms.TextBox
    Friend WithEvents CheckCloseClickOutside As System.Windows.Forms.CheckBox
    Friend WithEvents PanelGradient As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents UcLibBackgroundColor2 As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents cbBodyGradientStyle As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextCloseEffectDuration As System.Windows.Forms.TextBox
    Friend WithEvents TextOpenEffectDuration As System.Windows.Forms.TextBox
    Friend WithEvents ImageUtilList As System.Windows.Forms.ImageList
    Public WithEvents UcLibBackgroundColor1 As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents CheckModal As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMoveable As System.Windows.Forms.CheckBox
    Friend WithEvents CheckCaption As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents CheckSizeable As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckCloseOnEscape As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextOpacity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextMaxHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextMaxWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextMinHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextMinWidth As System.Windows.Forms.TextBox
    Friend WithEvents PanelModal As System.Windows.Forms.Panel
    Friend WithEvents PanelWindowSize As System.Windows.Forms.Panel
    Friend WithEvents ComboOpenEffect As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboCloseEffect As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckCenter As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabPopup))
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextCloseEffectDuration = New System.Windows.Forms.TextBox()
        Me.TextOpenEffectDuration = New System.Windows.Forms.TextBox()
        Me.CheckCenter = New System.Windows.Forms.CheckBox()
        Me.ComboCloseEffect = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboOpenEffect = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelWindowSize = New System.Windows.Forms.Panel()
        Me.TextMaxHeight = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextMaxWidth = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextMinHeight = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextMinWidth = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelModal = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextOpacity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckCloseOnEscape = New System.Windows.Forms.CheckBox()
        Me.CheckSizeable = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CheckMoveable = New System.Windows.Forms.CheckBox()
        Me.CheckCaption = New System.Windows.Forms.CheckBox()
        Me.CheckModal = New System.Windows.Forms.CheckBox()
        Me.ImageUtilList = New System.Windows.Forms.ImageList(Me.components)
        Me.UcLibBackgroundColor1 = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextTitle = New System.Windows.Forms.TextBox()
        Me.CheckCloseClickOutside = New System.Windows.Forms.CheckBox()
        Me.PanelGradient = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UcLibBackgroundColor2 = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.cbBodyGradientStyle = New System.Windows.Forms.ComboBox()
        Me.PanelWindowSize.SuspendLayout()
        Me.PanelModal.SuspendLayout()
        Me.PanelGradient.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.ToolTip1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'TextCloseEffectDuration
        '
        resources.ApplyResources(Me.TextCloseEffectDuration, "TextCloseEffectDuration")
        Me.TextCloseEffectDuration.Name = "TextCloseEffectDuration"
        Me.ToolTip1.SetToolTip(Me.TextCloseEffectDuration, resources.GetString("TextCloseEffectDuration.ToolTip"))
        '
        'TextOpenEffectDuration
        '
        resources.ApplyResources(Me.TextOpenEffectDuration, "TextOpenEffectDuration")
        Me.TextOpenEffectDuration.Name = "TextOpenEffectDuration"
        Me.ToolTip1.SetToolTip(Me.TextOpenEffectDuration, resources.GetString("TextOpenEffectDuration.ToolTip"))
        '
        'CheckCenter
        '
        resources.ApplyResources(Me.CheckCenter, "CheckCenter")
        Me.CheckCenter.Name = "CheckCenter"
        Me.ToolTip1.SetToolTip(Me.CheckCenter, resources.GetString("CheckCenter.ToolTip"))
        Me.CheckCenter.UseVisualStyleBackColor = True
        '
        'ComboCloseEffect
        '
        resources.ApplyResources(Me.ComboCloseEffect, "ComboCloseEffect")
        Me.ComboCloseEffect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCloseEffect.FormattingEnabled = True
        Me.ComboCloseEffect.Name = "ComboCloseEffect"
        Me.ToolTip1.SetToolTip(Me.ComboCloseEffect, resources.GetString("ComboCloseEffect.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.ToolTip1.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'ComboOpenEffect
        '
        resources.ApplyResources(Me.ComboOpenEffect, "ComboOpenEffect")
        Me.ComboOpenEffect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOpenEffect.FormattingEnabled = True
        Me.ComboOpenEffect.Name = "ComboOpenEffect"
        Me.ToolTip1.SetToolTip(Me.ComboOpenEffect, resources.GetString("ComboOpenEffect.ToolTip"))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.ToolTip1.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'PanelWindowSize
        '
        resources.ApplyResources(Me.PanelWindowSize, "PanelWindowSize")
        Me.PanelWindowSize.Controls.Add(Me.TextMaxHeight)
        Me.PanelWindowSize.Controls.Add(Me.Label7)
        Me.PanelWindowSize.Controls.Add(Me.TextMaxWidth)
        Me.PanelWindowSize.Controls.Add(Me.Label8)
        Me.PanelWindowSize.Controls.Add(Me.Label9)
        Me.PanelWindowSize.Controls.Add(Me.TextMinHeight)
        Me.PanelWindowSize.Controls.Add(Me.Label6)
        Me.PanelWindowSize.Controls.Add(Me.TextMinWidth)
        Me.PanelWindowSize.Controls.Add(Me.Label5)
        Me.PanelWindowSize.Controls.Add(Me.Label4)
        Me.PanelWindowSize.Name = "PanelWindowSize"
        Me.ToolTip1.SetToolTip(Me.PanelWindowSize, resources.GetString("PanelWindowSize.ToolTip"))
        '
        'TextMaxHeight
        '
        resources.ApplyResources(Me.TextMaxHeight, "TextMaxHeight")
        Me.TextMaxHeight.Name = "TextMaxHeight"
        Me.ToolTip1.SetToolTip(Me.TextMaxHeight, resources.GetString("TextMaxHeight.ToolTip"))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.ToolTip1.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'TextMaxWidth
        '
        resources.ApplyResources(Me.TextMaxWidth, "TextMaxWidth")
        Me.TextMaxWidth.Name = "TextMaxWidth"
        Me.ToolTip1.SetToolTip(Me.TextMaxWidth, resources.GetString("TextMaxWidth.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.ToolTip1.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.ToolTip1.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'TextMinHeight
        '
        resources.ApplyResources(Me.TextMinHeight, "TextMinHeight")
        Me.TextMinHeight.Name = "TextMinHeight"
        Me.ToolTip1.SetToolTip(Me.TextMinHeight, resources.GetString("TextMinHeight.ToolTip"))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.ToolTip1.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'TextMinWidth
        '
        resources.ApplyResources(Me.TextMinWidth, "TextMinWidth")
        Me.TextMinWidth.Name = "TextMinWidth"
        Me.ToolTip1.SetToolTip(Me.TextMinWidth, resources.GetString("TextMinWidth.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'PanelModal
        '
        resources.ApplyResources(Me.PanelModal, "PanelModal")
        Me.PanelModal.Controls.Add(Me.Label2)
        Me.PanelModal.Controls.Add(Me.TextOpacity)
        Me.PanelModal.Controls.Add(Me.Label3)
        Me.PanelModal.Name = "PanelModal"
        Me.ToolTip1.SetToolTip(Me.PanelModal, resources.GetString("PanelModal.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'TextOpacity
        '
        resources.ApplyResources(Me.TextOpacity, "TextOpacity")
        Me.TextOpacity.Name = "TextOpacity"
        Me.ToolTip1.SetToolTip(Me.TextOpacity, resources.GetString("TextOpacity.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'CheckCloseOnEscape
        '
        resources.ApplyResources(Me.CheckCloseOnEscape, "CheckCloseOnEscape")
        Me.CheckCloseOnEscape.Name = "CheckCloseOnEscape"
        Me.ToolTip1.SetToolTip(Me.CheckCloseOnEscape, resources.GetString("CheckCloseOnEscape.ToolTip"))
        Me.CheckCloseOnEscape.UseVisualStyleBackColor = True
        '
        'CheckSizeable
        '
        resources.ApplyResources(Me.CheckSizeable, "CheckSizeable")
        Me.CheckSizeable.Name = "CheckSizeable"
        Me.ToolTip1.SetToolTip(Me.CheckSizeable, resources.GetString("CheckSizeable.ToolTip"))
        Me.CheckSizeable.UseVisualStyleBackColor = True
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.ToolTip1.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        '
        'CheckMoveable
        '
        resources.ApplyResources(Me.CheckMoveable, "CheckMoveable")
        Me.CheckMoveable.Name = "CheckMoveable"
        Me.ToolTip1.SetToolTip(Me.CheckMoveable, resources.GetString("CheckMoveable.ToolTip"))
        Me.CheckMoveable.UseVisualStyleBackColor = True
        '
        'CheckCaption
        '
        resources.ApplyResources(Me.CheckCaption, "CheckCaption")
        Me.CheckCaption.Name = "CheckCaption"
        Me.ToolTip1.SetToolTip(Me.CheckCaption, resources.GetString("CheckCaption.ToolTip"))
        Me.CheckCaption.UseVisualStyleBackColor = True
        '
        'CheckModal
        '
        resources.ApplyResources(Me.CheckModal, "CheckModal")
        Me.CheckModal.Name = "CheckModal"
        Me.ToolTip1.SetToolTip(Me.CheckModal, resources.GetString("CheckModal.ToolTip"))
        Me.CheckModal.UseVisualStyleBackColor = True
        '
        'ImageUtilList
        '
        Me.ImageUtilList.ImageStream = CType(resources.GetObject("ImageUtilList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageUtilList.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageUtilList.Images.SetKeyName(0, "")
        Me.ImageUtilList.Images.SetKeyName(1, "")
        Me.ImageUtilList.Images.SetKeyName(2, "Element_16x16.png")
        '
        'UcLibBackgroundColor1
        '
        resources.ApplyResources(Me.UcLibBackgroundColor1, "UcLibBackgroundColor1")
        Me.UcLibBackgroundColor1.CheckBoxTrans = False
        Me.UcLibBackgroundColor1.ComboOffsetX = 64
        Me.UcLibBackgroundColor1.Couleur = "GlobalColor1"
        Me.UcLibBackgroundColor1.HideTrans = False
        Me.UcLibBackgroundColor1.LabelOffsetX = 0
        Me.UcLibBackgroundColor1.Name = "UcLibBackgroundColor1"
        Me.UcLibBackgroundColor1.NoPalette = False
        Me.ToolTip1.SetToolTip(Me.UcLibBackgroundColor1, resources.GetString("UcLibBackgroundColor1.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.ToolTip1.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.ToolTip1.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'TextTitle
        '
        resources.ApplyResources(Me.TextTitle, "TextTitle")
        Me.TextTitle.Name = "TextTitle"
        Me.ToolTip1.SetToolTip(Me.TextTitle, resources.GetString("TextTitle.ToolTip"))
        '
        'CheckCloseClickOutside
        '
        resources.ApplyResources(Me.CheckCloseClickOutside, "CheckCloseClickOutside")
        Me.CheckCloseClickOutside.Name = "CheckCloseClickOutside"
        Me.ToolTip1.SetToolTip(Me.CheckCloseClickOutside, resources.GetString("CheckCloseClickOutside.ToolTip"))
        Me.CheckCloseClickOutside.UseVisualStyleBackColor = True
        '
        'PanelGradient
        '
        resources.ApplyResources(Me.PanelGradient, "PanelGradient")
        Me.PanelGradient.Controls.Add(Me.Label1)
        Me.PanelGradient.Controls.Add(Me.UcLibBackgroundColor2)
        Me.PanelGradient.Controls.Add(Me.cbBodyGradientStyle)
        Me.PanelGradient.Name = "PanelGradient"
        Me.ToolTip1.SetToolTip(Me.PanelGradient, resources.GetString("PanelGradient.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'UcLibBackgroundColor2
        '
        resources.ApplyResources(Me.UcLibBackgroundColor2, "UcLibBackgroundColor2")
        Me.UcLibBackgroundColor2.CheckBoxTrans = False
        Me.UcLibBackgroundColor2.ComboOffsetX = 64
        Me.UcLibBackgroundColor2.Couleur = "GlobalColor1"
        Me.UcLibBackgroundColor2.HideTrans = False
        Me.UcLibBackgroundColor2.LabelOffsetX = 0
        Me.UcLibBackgroundColor2.Name = "UcLibBackgroundColor2"
        Me.UcLibBackgroundColor2.NoPalette = False
        Me.ToolTip1.SetToolTip(Me.UcLibBackgroundColor2, resources.GetString("UcLibBackgroundColor2.ToolTip"))
        '
        'cbBodyGradientStyle
        '
        resources.ApplyResources(Me.cbBodyGradientStyle, "cbBodyGradientStyle")
        Me.cbBodyGradientStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBodyGradientStyle.FormattingEnabled = True
        Me.cbBodyGradientStyle.Items.AddRange(New Object() {resources.GetString("cbBodyGradientStyle.Items"), resources.GetString("cbBodyGradientStyle.Items1"), resources.GetString("cbBodyGradientStyle.Items2"), resources.GetString("cbBodyGradientStyle.Items3"), resources.GetString("cbBodyGradientStyle.Items4")})
        Me.cbBodyGradientStyle.Name = "cbBodyGradientStyle"
        Me.ToolTip1.SetToolTip(Me.cbBodyGradientStyle, resources.GetString("cbBodyGradientStyle.ToolTip"))
        '
        'TabPopup
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.PanelGradient)
        Me.Controls.Add(Me.CheckCloseClickOutside)
        Me.Controls.Add(Me.TextTitle)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextCloseEffectDuration)
        Me.Controls.Add(Me.TextOpenEffectDuration)
        Me.Controls.Add(Me.CheckCenter)
        Me.Controls.Add(Me.ComboCloseEffect)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.UcLibBackgroundColor1)
        Me.Controls.Add(Me.ComboOpenEffect)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CheckModal)
        Me.Controls.Add(Me.PanelWindowSize)
        Me.Controls.Add(Me.CheckCaption)
        Me.Controls.Add(Me.PanelModal)
        Me.Controls.Add(Me.CheckMoveable)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.CheckSizeable)
        Me.Controls.Add(Me.CheckCloseOnEscape)
        Me.Name = "TabPopup"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.PanelWindowSize.ResumeLayout(False)
        Me.PanelWindowSize.PerformLayout()
        Me.PanelModal.ResumeLayout(False)
        Me.PanelModal.PerformLayout()
        Me.PanelGradient.ResumeLayout(False)
        Me.PanelGradient.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
