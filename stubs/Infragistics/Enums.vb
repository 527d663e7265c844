' Stand-in for the Infragistics WinForms controls, written for this project.
' The enumerations that the program's files name, with the members the files use
' (a [Default] member is added where the stand-in needs a neutral first value).

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum GradientStyle
        [Default]
        [Nothing]
        BackwardDiagonal
        DarkSkin
        DarkSurface
        DiagonalRight
        Elliptical
        ForwardDiagonal
        GlassTop25Percent
        GlassTop50
        GlassTopDown
        Horizontal
        HorizontalBump
        HorizontalWithMirror
        NonSharpingVerticalLeftLight
        None
        PathBackwardDiagonal
        Rotated
        Rounded
        Vertical
        VerticalBump
        VerticalEtched
        VerticalUp
        VerticalWithMirroredBands
    End Enum

    Public Enum GradientAlignment
        [Default]
        Element
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        [Double]
        [Single]
        None
        Solid
        Dotted
        Dashed
        Etched
        Inset
        Rounded1
        Rounded2
        Rounded3
        Custom
        Rounded4
        RoundedDark
        RoundedSoft
        RoundedSolid
        Flat
        FixedSingle
        Dialog
        OverlapBorder
    End Enum

    Public Enum TextTrimming
        [Default]
        None
        Character
        Word
        EllipsisCharacter
    End Enum

    Public Enum HeaderStyle
        [Default]
        Standard
        XPThemed
        WindowsXPCommand
        WindowsVista
        Windows7
        Without3DEffects
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
    End Enum

    Public Enum Alpha
        [Default]
        Opaque
        Transparent
    End Enum

    Public Enum AutoCompleteMode
        [Default]
        None
        Suggest
        SuggestAppend
    End Enum

    Public Enum ToolTipDisplayStyle
        [Default]
        Office2007
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit
        ActivateOnly
        NoEdit
        Disabled
    End Enum

    Public Enum CellClickAction
        [Default]
        Edit
        RowSelect
        CellSelect
        EditAndSelectText
    End Enum

    Public Enum HeaderClickAction
        [Default]
        [Select]
        SortSingle
        SortMulti
        None
    End Enum

    Public Enum ViewStyleBand
        Vertical
        Horizontal
        OutlookGroupBy
    End Enum

    Public Enum ViewStyle
        MultiBand
        SingleBand
    End Enum

    Public Enum ScrollStyle
        [Default]
        Immediate
    End Enum

    Public Enum ScrollBounds
        [Default]
        ScrollToFill
        OnLoad
        None
        [False]
    End Enum

    Public Enum ColumnStyle
        [Default]
        EditButton
        CheckBox
        DropDown
        DropDownList
        Button
        IntegerNonNegative
        DisplayText
        ComboBoxList
    End Enum

    Public Enum AllowMultiCellOperation
        [Default]
        None
    End Enum

    Public Enum SelectType
        [Default]
        None
        [Single]
    End Enum

    Public Enum UpdateMode
        [Default]
        OnCellChange
    End Enum

    Public Enum ButtonDisplayStyle
        [Default]
        OnCellActivate
        WhenSelected
    End Enum

    Public Enum AllowAddNew
        [Default]
        No
    End Enum

    ''' <summary>
    ''' Only None and Ascending exist here. The library's SortIndicator also has Descending and
    ''' Disabled, so code that names those does not compile against these files.
    ''' </summary>
    Public Enum SortIndicator
        None
        Ascending
    End Enum

    Public Enum RowConnectorStyle
        [Default]
        Solid
    End Enum

    Public Enum TabNavigation
        [Default]
        NextCell
    End Enum

    Public Enum ColumnAutoSizeMode
        [Default]
        AllRowsInBand
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinMaskedEdit

    Public Enum MaskMode
        Raw
        IncludeLiterals
        IncludeBoth
        IncludeAllLiterals
        IncludePromptAndLiterals
        IncludePromptsAndLiterals
        IncludeLiteralsAndPromptChars
        IncludeLiteralsAndPromptCharacters
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum PopupStyle
        [Default]
        Menu
    End Enum

    Public Enum MenuAnimationStyle
        [Default]
        Unfold
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinStatusBar

    Public Enum PanelSizingMode
        [Default]
        Adjustable
        Automatic
    End Enum

    Public Enum PanelStyle
        Text
        Marquee
        Time
    End Enum

    Public Enum MarqueeStyle
        [Default]
        Bounce
    End Enum

End Namespace

Namespace Infragistics.Win.Misc

    Public Enum GroupBoxCaptionAlignment
        [Default]
        Near
        Center
        Left
    End Enum

    Public Enum GroupBoxHeaderPosition
        [Default]
        TopLeft
        TopCenter
        Left
        Overlapped
        DefinedWithinBorder
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabOrientation
        [Default]
        LeftTop
    End Enum

End Namespace
