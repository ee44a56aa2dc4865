' Stand-in for the VB6 migration runtime VBLibrary: the VB6 constant sets (enums) the converted
' code uses, with VB6 values. A constant the code spells several ways has one member per spelling.
Option Strict Off
Option Explicit On

Namespace VBLibrary

    Public Enum VB6BackStyleConstants
        vbTransparent = 0
        Transparent = 0
        vb6Transparent = 0
        vb0Transparent = 0
        VB6BackTransparent = 0
        vbBSTransparent = 0
        VB6BACKSTYLE_TRANSPARENT = 0
        BS_TRANSPARENT = 0
        VB6TransparentCompatibility = 0
        vb6bsTransparent = 0
        cdlTransparent = 0
        VB6TransparentBackStyleDoNotUse = 0
        vbOpaque = 1
    End Enum

    Public Enum VB6AppearanceConstants
        vbFlat = 0
        Flat = 0
        vb6FlatAppearance = 0
        vbAppearFlat = 0
        vb6Flat = 0
        vb0Flat = 0
        vb6TwoD = 0
        vb6am2D = 0
        vb2D = 0
        vb6AppFlat = 0
        vb6Flat3D = 0
        VB6APPEARANCE_FLAT = 0
        cdlFlat = 0
        vb3D = 1
    End Enum

    ' Values equal System.Windows.Forms.BorderStyle (None 0, FixedSingle 1, Fixed3D 2): the designer
    ' assigns these to the WinForms BorderStyle of labels and picture boxes.
    Public Enum VB6BorderStyleConstants
        None = 0
        vbBSNone = 0
        vbFixedSingle = 1
        FixedSingle = 1
        vb6FixedSingle = 1
        vbBSSolid = 1
        [Single] = 1
        vb1FixedSingle = 1
        Solid = 1
        vbBSSingle = 1
        Fixed = 1
        cdlFixedSingle = 1
        vb6Fixed = 1
        vb6Solid = 1
        BS_FIXEDSINGLE = 1
        Bs_Line = 1
        VB6BORDERSTYLE_FIXED_SINGLE = 1
        Fixed3D = 2
        vb3DInset = 2
        vb3DSunkenBorder = 2
    End Enum

    ''' <summary>VB6 VBRUN constants; a module so that its enums and loose constants are promoted.</summary>
    Public Module VBRUN
        ''' <summary>
        ''' Declares only vbDefault and vbHourglass, unlike VB6, whose MousePointerConstants also
        ''' define vbArrow (1) through vbSizeAll (15) and vbCustom (99).
        ''' </summary>
        Public Enum MousePointerConstants
            vbDefault = 0
            vbHourglass = 11
        End Enum
        Public Enum CheckBoxConstants
            vbUnchecked = 0
            vbChecked = 1
        End Enum
        Public Enum ComboBoxConstants
            vbComboDropdownList = 2
            DropDownList = 2
            VB6CMB_DROPDOWN_LIST = 2
        End Enum
        Public Enum FormBorderStyleConstants
            vbFixedSingle = 1
            FixedSingle = 1
            FIXED_SINGLE = 1
            vbFixedDouble = 3
            vbFixedDialog = 3
        End Enum
        Public Enum AlignConstants
            vbAlignNone = 0
            vbAlignTop = 1
        End Enum
        ''' <summary>
        ''' Lacks VB6's vbPoints (2), vbCharacters (4), vbInches (5), vbMillimeters (6) and
        ''' vbCentimeters (7).
        ''' </summary>
        Public Enum ScaleModeConstants
            vbUser = 0
            vbTwips = 1
            vbPixels = 3
        End Enum
        ' Values equal System.Windows.Forms.ScrollBars (assigned to TextBox.ScrollBars).
        Public Enum ScrollBarConstants
            ''' <summary>
            ''' Declares only vbVertical, unlike VB6, which also defines vbSBNone (0), vbHorizontal
            ''' (1) and vbBoth (3).
            ''' </summary>
            vbVertical = 2
        End Enum
        Public Enum FormShowConstants
            vbModeless = 0
            vbModal = 1
        End Enum
        Public Enum ButtonConstants
            vbButtonGraphical = 1
        End Enum
        Public Enum DrawStyleConstants
            vbDash = 1
        End Enum
        Public Enum QueryUnloadConstants
            vbFormCode = 1
        End Enum

        Public Const vbUnchecked As CheckBoxConstants = CheckBoxConstants.vbUnchecked
        Public Const vbChecked As CheckBoxConstants = CheckBoxConstants.vbChecked
        Public Const vbDefault As MousePointerConstants = MousePointerConstants.vbDefault
        Public Const vbHourglass As MousePointerConstants = MousePointerConstants.vbHourglass
        Public Const vbModal As FormShowConstants = FormShowConstants.vbModal
        Public Const vbModeless As FormShowConstants = FormShowConstants.vbModeless
    End Module

End Namespace

Namespace VBLibrary.MSFlexGridLib
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum
    Public Enum GridLineSettings
        flexGridNone = 0
        flexGridFlat = 1
    End Enum
    Public Enum AppearanceSettings
        flexFlat = 0
        Flat = 0
    End Enum
    Public Enum BorderStyleSettings
        flexBorderNone = 0
        None = 0
    End Enum
    Public Enum FocusRectSettings
        flexFocusNone = 0
        None = 0
        flexFocusHeavy = 2
    End Enum
    Public Enum HighLightSettings
        flexHighlightNever = 0
        flexHighlightAlways = 1
        flexHighlightWithFocus = 2
    End Enum
    Public Enum AllowUserResizeSettings
        flexResizeNone = 0
        flexResizeColumns = 1
    End Enum
    Public Enum ScrollBarsSettings
        flexScrollBarVertical = 2
        flexScrollVertical = 2
    End Enum
    Public Enum SelectionModeSettings
        flexSelectionByRow = 1
    End Enum
End Namespace

Namespace VBLibrary.MSMask
    Public Enum ClipModeConstants
        VB6ClipLiterals = 0
        Literals = 0
        mskExcludeLiterals = 1
        ExcludeLiterals = 1
        mskExcludePromptAndLiterals = 1
        mkExcludeLiterals = 1
        vbExcludeLiterals = 1
    End Enum
End Namespace

Namespace VBLibrary.MSComctlLib
    Public Enum TreeRelationshipConstants
        tvwFirst = 0
        tvwLast = 1
        tvwNext = 2
        tvwPrevious = 3
        tvwChild = 4
    End Enum
    Public Enum LabelEditConstants
        tvwAutomatic = 0
        tvwManual = 1
    End Enum
    Public Enum TreeStyleConstants
        tvwTreelinesPlusMinusPictureText = 7
    End Enum
End Namespace
