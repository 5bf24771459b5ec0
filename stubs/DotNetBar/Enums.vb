' Stand-in for DevComponents DotNetBar: enumerations, with the members that the program uses.

Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        StyleManagerControlled
        Office2007
        OfficeXP
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    Public Enum eButtonColor
        OrangeWithBackground
    End Enum

    Public Enum eShortcut
        F2
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    Public Enum eColorSchemePart
        PanelText
        PanelBorder
        PanelBackground
        PanelBackground2
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eCheckBoxPosition
        Right
    End Enum

    Public Enum eButtonTextAlignment
        Left
    End Enum

    ''' <summary>Where a slider shows its caption; Left is what a SliderItem uses.</summary>
    Public Enum eSliderLabelPosition
        Left
        Bottom
    End Enum

    Public Enum eWizardStyle
        Office2007
    End Enum

    ''' <summary>Auto enables a wizard button where it makes sense; False and True force it.</summary>
    Public Enum eWizardButtonState
        Auto
        [False]
        [True]
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eBorderSide
        Bottom
    End Enum

    ''' <summary>Only converted to from stored integers.</summary>
    Public Enum eButtonDisplayPosition
        [Default]
    End Enum

    ''' <summary>Only converted to from stored integers.</summary>
    Public Enum eButtonCustomPosition
        [Default]
    End Enum

    Public Enum eTaskDialogIcon
        Exclamation
        Information
    End Enum

    <Flags>
    Public Enum eTaskDialogButton
        Ok = 1
        Yes = 2
        No = 4
        Cancel = 8
    End Enum

    Public Enum eTaskDialogResult
        Ok
        Yes
        No
        Cancel
    End Enum

End Namespace

Namespace DevComponents.Editors

    Public Enum eHorizontalAlignment
        Center
    End Enum

    ''' <summary>Only converted to from stored integers.</summary>
    Public Enum eButtonDisplayPosition
        [Default]
    End Enum

    ''' <summary>Only converted to from stored integers.</summary>
    Public Enum eButtonDisplay
        [Default]
    End Enum

End Namespace

Namespace DevComponents.DotNetBar.Validator

    Public Enum eHighlightColor
        Red
    End Enum

End Namespace
