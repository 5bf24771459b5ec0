Public Class frmMain
    Inherits Office2007Form

    Public gPrefs As clsGlobalPrefs = clsGlobalPrefs.LoadDefault()
    Public gFont As clsFontPrefs = clsFontPrefs.LoadDefault()
    Public PasteItems As New List(Of clsLaceItem)
    Public pastepossible As Boolean
    Public PreviewDialogDefDir As String

    Public colpickGridDotColour As New ColorPickerDropDown
    Public colpickGridLineColour As New ColorPickerDropDown
    Public colpickGridHighlightColour As New ColorPickerDropDown
    Public colpickGridBackgroundColour As New ColorPickerDropDown
    Public colpickGuidelineColour As New ColorPickerDropDown
    Public colpickLayerColour As New ColorPickerDropDown
    Public cmdPopupChangeColour As New ColorPickerDropDown
    Public sliderBoldGridRepeat As New SliderItem
    Public SliderBackgroundAngle As New SliderItem
    Public SliderDupX As New SliderItem
    Public SliderDupY As New SliderItem
    Public sliderPopupChangeSize As New SliderItem
    Public SliderStarDepth As New SliderItem
    Public SliderStarPoints As New SliderItem
    Public zoomSliderCtrl As New SliderItem
    Public comboCurrentLayer As New ComboBoxItem
    Public chkShowCurveNodes As New CheckBoxItem
    Public chkShowRulers As New CheckBoxItem
    Public swRulerCMInch As New SwitchButtonItem
    Public SwitchBackgroundOn As New SwitchButtonItem
    Public cmdShape As New ButtonItem
    Public cmdFilledShape As New ButtonItem
    Public lblCurrentLayerNumElements As New LabelItem
    Public lblStatusLayer As New LabelItem
    Public lblStatusSelected As New LabelItem
    Public lblStatusTimeSinceSave As New LabelItem
    Public lblStatusX As New LabelItem
    Public lblStatusY As New LabelItem
    Public ExportFileDialog As New SaveFileDialog
    Public OpenBitmapDialog As New OpenFileDialog
    Public saveFileDialog1 As New SaveFileDialog
    Public openFileDialog1 As New OpenFileDialog

    Public Sub New()
        IsMdiContainer = True
    End Sub

    Public Sub LoadFileDirect(path As String)
    End Sub

    Public Function SaveDocument(doc As frmDocument) As Boolean
        Return False
    End Function

    Public Sub SetStatusBarValues()
    End Sub

    Public Sub EditContextMenu()
    End Sub

    Public Sub BindCommands(doc As frmDocument)
    End Sub

    Public Function IsConnectionAvailable() As Boolean
        Return False
    End Function

    Public Function readwebfile(name As String) As String
        Return "ERROR"
    End Function
End Class
