' Stand-in for the Krypton Toolkit's palette (ComponentFactory.Krypton.Toolkit). The style trees
' only hold the values the designers put in them.

Public Class PaletteText
    Public Font As Font
    Public Color1 As Color
    Public MultiLine As InheritBool
End Class

Public Class PaletteContent
    Public ShortText As New PaletteText, LongText As New PaletteText
End Class

Public Class PaletteState
    Inherits PaletteContent
    Public Content As New PaletteContent
    Public BackStyle As PaletteBackStyle
    Public Color1, BackColor1, BackColor2, BackColor3, BackColor4, BackColor5, TextColor As Color
End Class

Public Class PaletteStyle
    Inherits PaletteState
    Public StateCommon, StateNormal, StatePressed, StateTracking, StateDisabled, StateActive, StateInactive,
        StateCheckedNormal, StateCheckedTracking, StateContextNormal, StateContextTracking,
        StateContextCheckedNormal, StateContextCheckedTracking, OverrideFocus As New PaletteState
End Class

Public Class PaletteGridStyles
    Public GridCommon, GridCustom1, GridList, GridSheet As New PaletteStyle
End Class

Public Class PaletteLabelStyles
    Public LabelCustom1 As New PaletteStyle
End Class

Public Class PalettePanelStyles
    Public PanelCustom1 As New PaletteStyle
End Class

Public Class PaletteDragDrop
    Public DropDockActive, DropDockBack, DropDockBorder, DropDockInactive, SolidBack, SolidBorder As Color
End Class

Public Class PaletteRibbonGeneral
    Public DisabledDark, DisabledLight, GroupDialogDark, GroupDialogLight, GroupSeparatorDark, GroupSeparatorLight,
        MinimizeBarDarkColor, MinimizeBarLightColor, QATButtonDarkColor, QATButtonLightColor,
        TabSeparatorColor, TabSeparatorContextColor As Color
End Class

Public Class PaletteRibbon
    Public RibbonGeneral As New PaletteRibbonGeneral
    Public RibbonAppButton, RibbonAppMenuDocs, RibbonAppMenuDocsEntry, RibbonAppMenuDocsTitle, RibbonAppMenuInner,
        RibbonAppMenuOuter, RibbonGalleryBack, RibbonGalleryBorder, RibbonGroupArea, RibbonGroupButtonText,
        RibbonGroupCheckBoxText, RibbonGroupCollapsedBack, RibbonGroupCollapsedBorder, RibbonGroupCollapsedFrameBack,
        RibbonGroupCollapsedFrameBorder, RibbonGroupCollapsedText, RibbonGroupLabelText, RibbonGroupNormalBorder,
        RibbonGroupNormalTitle, RibbonGroupRadioButtonText, RibbonQATFullbar, RibbonQATMinibar, RibbonQATOverflow,
        RibbonTab As New PaletteStyle
End Class

''' <summary>
''' A value set here raises no change notice and repaints nothing, unlike the toolkit's palette,
''' whose changes raise its PalettePaint event so the controls using it redraw.
''' </summary>
Public Class KryptonPalette
    Inherits Component
    Public BasePaletteMode As PaletteMode
    Public DragDrop As New PaletteDragDrop
    Public GridStyles As New PaletteGridStyles
    Public LabelStyles As New PaletteLabelStyles
    Public PanelStyles As New PalettePanelStyles
    Public Ribbon As New PaletteRibbon

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub
End Class
