<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdNew = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdNewFromTemplate = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdNewFromExisting = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSaveAs = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdCloseDesign = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPrint = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonItem()
        Me.stripFile = New System.Windows.Forms.ToolStrip()
        Me.tabFile = New System.Windows.Forms.TabPage()
        Me.cmdUndo = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdRedo = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCut = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdPaste = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSelectAll = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSelectAllLayer = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSelectAllType = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdDeselectAll = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSelectDuplicates = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdGroup = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdUngroup = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDuplicate = New DevComponents.DotNetBar.ButtonItem()
        Me.SliderDupX = New DevComponents.DotNetBar.SliderItem()
        Me.SliderDupY = New DevComponents.DotNetBar.SliderItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdColoursAndWidths = New DevComponents.DotNetBar.ButtonItem()
        Me.stripHome = New System.Windows.Forms.ToolStrip()
        Me.tabHome = New System.Windows.Forms.TabPage()
        Me.cmdFlip = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdRotate = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdRotateRoundPoint = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSetAngle = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdToDots = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToDotDash = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToTrail = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToFootside = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmd1Twist = New DevComponents.DotNetBar.ButtonItem()
        Me.cmd2Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.cmd3Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.cmd4Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdDelTwists = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdDeleteAllTwists = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdArrowSimple = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdArrowSmallSimple = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdArrowTriangle = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdArrowSmallTriangle = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdArrowRXP = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.SliderStarPoints = New DevComponents.DotNetBar.SliderItem()
        Me.SliderStarDepth = New DevComponents.DotNetBar.SliderItem()
        Me.chkShowCurveNodes = New DevComponents.DotNetBar.CheckBoxItem()
        Me.stripEdit = New System.Windows.Forms.ToolStrip()
        Me.tabEdit = New System.Windows.Forms.TabPage()
        Me.cmdToolSingleSelect = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolGroupSelect = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolFreehandSelect = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdToolDot = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolGimp = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolCurvedGimp = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolTally = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolLeaf = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolRoseground = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolFan = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolSpider = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdShape = New DevComponents.DotNetBar.ButtonItem()
        Me.ddShapeKind = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdFilledShape = New DevComponents.DotNetBar.ButtonItem()
        Me.ddFilledShapeKind = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdToolFreehandFill = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdToolSmoothCurve = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolTrailArtist = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolFreehandArtist = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolArrowLine = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolText = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToolPicture = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuShapeCircle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeRotSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeDiamond = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapePentagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeHexagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShapeStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeCircle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeRotSquare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeDiamond = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeTriangle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapePentagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeHexagon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilledShapeStar = New System.Windows.Forms.ToolStripMenuItem()
        Me.stripTools = New System.Windows.Forms.ToolStrip()
        Me.tabTools = New System.Windows.Forms.TabPage()
        Me.chkShowGrid = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkSnapToGrid = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkShowGridOnTop = New DevComponents.DotNetBar.CheckBoxItem()
        Me.cmdGridType = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkTinyDots = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkStandardDots = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkLargeDots = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkNoLines = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkStandardLines = New DevComponents.DotNetBar.CheckBoxItem()
        Me.chkTambourLines = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdBasicGround = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdRosegroundGround = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdHoneycombGround = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdFlandersGround = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdKatGround = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.sliderBoldGridRepeat = New DevComponents.DotNetBar.SliderItem()
        Me.colpickGridDotColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.colpickGridLineColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.colpickGridHighlightColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.colpickGridBackgroundColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.chkShowGuidelines = New DevComponents.DotNetBar.CheckBoxItem()
        Me.colpickGuidelineColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.cmdGuidelines = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSavePreferences = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdResetToDefault = New DevComponents.DotNetBar.ButtonItem()
        Me.stripGrid = New System.Windows.Forms.ToolStrip()
        Me.tabGrid = New System.Windows.Forms.TabPage()
        Me.comboCurrentLayer = New DevComponents.DotNetBar.ComboBoxItem()
        Me.lblCurrentLayerNumElements = New DevComponents.DotNetBar.LabelItem()
        Me.colpickLayerColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.swLayerOn = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.swLayerLock = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.swUseLayerColours = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdToFront = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToBack = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdForward1Layer = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdBack1Layer = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdToCurrentLayer = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLayers = New DevComponents.DotNetBar.ButtonItem()
        Me.stripLayers = New System.Windows.Forms.ToolStrip()
        Me.tabLayers = New System.Windows.Forms.TabPage()
        Me.cmdLoadBackground = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdClearBackground = New DevComponents.DotNetBar.ButtonItem()
        Me.SwitchBackgroundOn = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.SliderBackgroundAngle = New DevComponents.DotNetBar.SliderItem()
        Me.cmdToolBackgroundAdjustMode = New DevComponents.DotNetBar.ButtonItem()
        Me.stripBackground = New System.Windows.Forms.ToolStrip()
        Me.tabBackground = New System.Windows.Forms.TabPage()
        Me.cmdLoadMotif = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdSaveMotif = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdImportMotifs = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdBackupMotifs = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdRestoreMotifs = New DevComponents.DotNetBar.ButtonItem()
        Me.stripMotifs = New System.Windows.Forms.ToolStrip()
        Me.tabMotifs = New System.Windows.Forms.TabPage()
        Me.chkShowRulers = New DevComponents.DotNetBar.CheckBoxItem()
        Me.swRulerCMInch = New DevComponents.DotNetBar.SwitchButtonItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdPreferences = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdCheckUpdates = New DevComponents.DotNetBar.ButtonItem()
        Me.stripView = New System.Windows.Forms.ToolStrip()
        Me.tabView = New System.Windows.Forms.TabPage()
        Me.cmdExportPDF = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdExportEPS = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdExportJPG = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdExportPNG = New DevComponents.DotNetBar.ButtonItem()
        Me.stripExport = New System.Windows.Forms.ToolStrip()
        Me.tabExport = New System.Windows.Forms.TabPage()
        Me.pmCut = New DevComponents.DotNetBar.ButtonItem()
        Me.pmCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.pmPaste = New DevComponents.DotNetBar.ButtonItem()
        Me.pmDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.pmDuplicate = New DevComponents.DotNetBar.ButtonItem()
        Me.pmEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.sliderPopupChangeSize = New DevComponents.DotNetBar.SliderItem()
        Me.cmdPopupChangeColour = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.pmToFront = New DevComponents.DotNetBar.ButtonItem()
        Me.pmToBack = New DevComponents.DotNetBar.ButtonItem()
        Me.pmForward1Layer = New DevComponents.DotNetBar.ButtonItem()
        Me.pmBack1Layer = New DevComponents.DotNetBar.ButtonItem()
        Me.pmToCurrentLayer = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.pm1Twist = New DevComponents.DotNetBar.ButtonItem()
        Me.pm2Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.pm3Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.pm4Twists = New DevComponents.DotNetBar.ButtonItem()
        Me.pmDelTwists = New DevComponents.DotNetBar.ButtonItem()
        Me.pmDeleteAllTwists = New DevComponents.DotNetBar.ButtonItem()
        Me.ctxEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.lblStatusX = New DevComponents.DotNetBar.LabelItem()
        Me.lblStatusY = New DevComponents.DotNetBar.LabelItem()
        Me.lblStatusLayer = New DevComponents.DotNetBar.LabelItem()
        Me.lblStatusSelected = New DevComponents.DotNetBar.LabelItem()
        Me.lblStatusTimeSinceSave = New DevComponents.DotNetBar.LabelItem()
        Me.zoomSliderCtrl = New DevComponents.DotNetBar.SliderItem()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.tabRibbon = New System.Windows.Forms.TabControl()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ExportFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenBitmapDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tabRibbon.SuspendLayout()
        Me.tabFile.SuspendLayout()
        Me.tabHome.SuspendLayout()
        Me.tabEdit.SuspendLayout()
        Me.tabTools.SuspendLayout()
        Me.tabGrid.SuspendLayout()
        Me.tabLayers.SuspendLayout()
        Me.tabBackground.SuspendLayout()
        Me.tabMotifs.SuspendLayout()
        Me.tabView.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.stripFile.SuspendLayout()
        Me.stripHome.SuspendLayout()
        Me.stripEdit.SuspendLayout()
        Me.stripTools.SuspendLayout()
        Me.stripGrid.SuspendLayout()
        Me.stripLayers.SuspendLayout()
        Me.stripBackground.SuspendLayout()
        Me.stripMotifs.SuspendLayout()
        Me.stripView.SuspendLayout()
        Me.stripExport.SuspendLayout()
        Me.ctxEdit.SuspendLayout()
        Me.statusMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNew
        '
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Text = "New Design"
        '
        'cmdNewFromTemplate
        '
        Me.cmdNewFromTemplate.Name = "cmdNewFromTemplate"
        Me.cmdNewFromTemplate.Text = "New from Template..."
        '
        'cmdNewFromExisting
        '
        Me.cmdNewFromExisting.Name = "cmdNewFromExisting"
        Me.cmdNewFromExisting.Text = "New from Existing..."
        '
        'cmdOpen
        '
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Text = "Open..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'cmdSave
        '
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "Save"
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.Text = "Save As..."
        '
        'cmdCloseDesign
        '
        Me.cmdCloseDesign.Name = "cmdCloseDesign"
        Me.cmdCloseDesign.Text = "Close Design"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'cmdPrint
        '
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = "Print..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'cmdExit
        '
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Text = "Exit"
        '
        'stripFile
        '
        Me.stripFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripFile.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdNew, Me.cmdNewFromTemplate, Me.cmdNewFromExisting, Me.cmdOpen, Me.ToolStripSeparator1, Me.cmdSave, Me.cmdSaveAs, Me.cmdCloseDesign, Me.ToolStripSeparator2, Me.cmdPrint, Me.ToolStripSeparator3, Me.cmdExit})
        Me.stripFile.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripFile.Name = "stripFile"
        '
        'tabFile
        '
        Me.tabFile.Controls.Add(Me.stripFile)
        Me.tabFile.Name = "tabFile"
        Me.tabFile.Text = "File"
        Me.tabFile.UseVisualStyleBackColor = True
        '
        'cmdUndo
        '
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.Text = "Undo"
        '
        'cmdRedo
        '
        Me.cmdRedo.Name = "cmdRedo"
        Me.cmdRedo.Text = "Redo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'cmdCut
        '
        Me.cmdCut.Name = "cmdCut"
        Me.cmdCut.Text = "Cut"
        '
        'cmdCopy
        '
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Text = "Copy"
        '
        'cmdPaste
        '
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.Text = "Paste"
        '
        'cmdDelete
        '
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = "Delete"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Text = "Select All"
        '
        'cmdSelectAllLayer
        '
        Me.cmdSelectAllLayer.Name = "cmdSelectAllLayer"
        Me.cmdSelectAllLayer.Text = "Select All on Layer"
        '
        'cmdSelectAllType
        '
        Me.cmdSelectAllType.Name = "cmdSelectAllType"
        Me.cmdSelectAllType.Text = "Select All of Type"
        '
        'cmdDeselectAll
        '
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.Text = "Deselect All"
        '
        'cmdSelectDuplicates
        '
        Me.cmdSelectDuplicates.Name = "cmdSelectDuplicates"
        Me.cmdSelectDuplicates.Text = "Select Duplicates..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'cmdEdit
        '
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Text = "Edit Text..."
        '
        'cmdGroup
        '
        Me.cmdGroup.Name = "cmdGroup"
        Me.cmdGroup.Text = "Group"
        '
        'cmdUngroup
        '
        Me.cmdUngroup.Name = "cmdUngroup"
        Me.cmdUngroup.Text = "Ungroup"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'cmdDuplicate
        '
        Me.cmdDuplicate.Name = "cmdDuplicate"
        Me.cmdDuplicate.Text = "Duplicate"
        '
        'SliderDupX
        '
        Me.SliderDupX.Minimum = -200
        Me.SliderDupX.Maximum = 200
        Me.SliderDupX.Name = "SliderDupX"
        Me.SliderDupX.Text = "Horizontal Offset"
        '
        'SliderDupY
        '
        Me.SliderDupY.Minimum = -200
        Me.SliderDupY.Maximum = 200
        Me.SliderDupY.Name = "SliderDupY"
        Me.SliderDupY.Text = "Vertical Offset"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'cmdColoursAndWidths
        '
        Me.cmdColoursAndWidths.Name = "cmdColoursAndWidths"
        Me.cmdColoursAndWidths.Text = "Colours and Widths..."
        '
        'stripHome
        '
        Me.stripHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripHome.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripHome.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdUndo, Me.cmdRedo, Me.ToolStripSeparator4, Me.cmdCut, Me.cmdCopy, Me.cmdPaste, Me.cmdDelete, Me.ToolStripSeparator5, Me.cmdSelectAll, Me.cmdSelectAllLayer, Me.cmdSelectAllType, Me.cmdDeselectAll, Me.cmdSelectDuplicates, Me.ToolStripSeparator6, Me.cmdEdit, Me.cmdGroup, Me.cmdUngroup, Me.ToolStripSeparator7, Me.cmdDuplicate, Me.SliderDupX, Me.SliderDupY, Me.ToolStripSeparator8, Me.cmdColoursAndWidths})
        Me.stripHome.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripHome.Name = "stripHome"
        '
        'tabHome
        '
        Me.tabHome.Controls.Add(Me.stripHome)
        Me.tabHome.Name = "tabHome"
        Me.tabHome.Text = "Home"
        Me.tabHome.UseVisualStyleBackColor = True
        '
        'cmdFlip
        '
        Me.cmdFlip.Name = "cmdFlip"
        Me.cmdFlip.Text = "Flip..."
        '
        'cmdRotate
        '
        Me.cmdRotate.Name = "cmdRotate"
        Me.cmdRotate.Text = "Rotate..."
        '
        'cmdRotateRoundPoint
        '
        Me.cmdRotateRoundPoint.Name = "cmdRotateRoundPoint"
        Me.cmdRotateRoundPoint.Text = "Rotate Round Point..."
        '
        'cmdSetAngle
        '
        Me.cmdSetAngle.Name = "cmdSetAngle"
        Me.cmdSetAngle.Text = "Set Angle..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'cmdToDots
        '
        Me.cmdToDots.Name = "cmdToDots"
        Me.cmdToDots.Text = "To Dots..."
        '
        'cmdToDotDash
        '
        Me.cmdToDotDash.Name = "cmdToDotDash"
        Me.cmdToDotDash.Text = "To Dot-Dash..."
        '
        'cmdToTrail
        '
        Me.cmdToTrail.Name = "cmdToTrail"
        Me.cmdToTrail.Text = "To Trail..."
        '
        'cmdToFootside
        '
        Me.cmdToFootside.Name = "cmdToFootside"
        Me.cmdToFootside.Text = "To Footside"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'cmd1Twist
        '
        Me.cmd1Twist.Name = "cmd1Twist"
        Me.cmd1Twist.Text = "1 Twist"
        '
        'cmd2Twists
        '
        Me.cmd2Twists.Name = "cmd2Twists"
        Me.cmd2Twists.Text = "2 Twists"
        '
        'cmd3Twists
        '
        Me.cmd3Twists.Name = "cmd3Twists"
        Me.cmd3Twists.Text = "3 Twists"
        '
        'cmd4Twists
        '
        Me.cmd4Twists.Name = "cmd4Twists"
        Me.cmd4Twists.Text = "4 Twists"
        '
        'cmdDelTwists
        '
        Me.cmdDelTwists.Name = "cmdDelTwists"
        Me.cmdDelTwists.Text = "Delete Twist"
        '
        'cmdDeleteAllTwists
        '
        Me.cmdDeleteAllTwists.Name = "cmdDeleteAllTwists"
        Me.cmdDeleteAllTwists.Text = "Delete All Twists"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'cmdArrowSimple
        '
        Me.cmdArrowSimple.Name = "cmdArrowSimple"
        Me.cmdArrowSimple.Text = "Simple Arrow"
        '
        'cmdArrowSmallSimple
        '
        Me.cmdArrowSmallSimple.Name = "cmdArrowSmallSimple"
        Me.cmdArrowSmallSimple.Text = "Small Simple Arrow"
        '
        'cmdArrowTriangle
        '
        Me.cmdArrowTriangle.Name = "cmdArrowTriangle"
        Me.cmdArrowTriangle.Text = "Triangle Arrow"
        '
        'cmdArrowSmallTriangle
        '
        Me.cmdArrowSmallTriangle.Name = "cmdArrowSmallTriangle"
        Me.cmdArrowSmallTriangle.Text = "Small Triangle Arrow"
        '
        'cmdArrowRXP
        '
        Me.cmdArrowRXP.Name = "cmdArrowRXP"
        Me.cmdArrowRXP.Text = "RXP Arrow"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'SliderStarPoints
        '
        Me.SliderStarPoints.Minimum = 4
        Me.SliderStarPoints.Maximum = 20
        Me.SliderStarPoints.Value = 10
        Me.SliderStarPoints.Name = "SliderStarPoints"
        Me.SliderStarPoints.Text = "Star Points"
        '
        'SliderStarDepth
        '
        Me.SliderStarDepth.Minimum = 5
        Me.SliderStarDepth.Maximum = 90
        Me.SliderStarDepth.Value = 50
        Me.SliderStarDepth.Name = "SliderStarDepth"
        Me.SliderStarDepth.Text = "Star Depth"
        '
        'chkShowCurveNodes
        '
        Me.chkShowCurveNodes.Name = "chkShowCurveNodes"
        Me.chkShowCurveNodes.Text = "Show Curve Nodes"
        '
        'stripEdit
        '
        Me.stripEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripEdit.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFlip, Me.cmdRotate, Me.cmdRotateRoundPoint, Me.cmdSetAngle, Me.ToolStripSeparator9, Me.cmdToDots, Me.cmdToDotDash, Me.cmdToTrail, Me.cmdToFootside, Me.ToolStripSeparator10, Me.cmd1Twist, Me.cmd2Twists, Me.cmd3Twists, Me.cmd4Twists, Me.cmdDelTwists, Me.cmdDeleteAllTwists, Me.ToolStripSeparator11, Me.cmdArrowSimple, Me.cmdArrowSmallSimple, Me.cmdArrowTriangle, Me.cmdArrowSmallTriangle, Me.cmdArrowRXP, Me.ToolStripSeparator12, Me.SliderStarPoints, Me.SliderStarDepth, Me.chkShowCurveNodes})
        Me.stripEdit.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripEdit.Name = "stripEdit"
        '
        'tabEdit
        '
        Me.tabEdit.Controls.Add(Me.stripEdit)
        Me.tabEdit.Name = "tabEdit"
        Me.tabEdit.Text = "Edit"
        Me.tabEdit.UseVisualStyleBackColor = True
        '
        'cmdToolSingleSelect
        '
        Me.cmdToolSingleSelect.OptionGroup = "tools"
        Me.cmdToolSingleSelect.Name = "cmdToolSingleSelect"
        Me.cmdToolSingleSelect.Text = "Pointer"
        '
        'cmdToolGroupSelect
        '
        Me.cmdToolGroupSelect.OptionGroup = "tools"
        Me.cmdToolGroupSelect.Name = "cmdToolGroupSelect"
        Me.cmdToolGroupSelect.Text = "Box Select"
        '
        'cmdToolFreehandSelect
        '
        Me.cmdToolFreehandSelect.OptionGroup = "tools"
        Me.cmdToolFreehandSelect.Name = "cmdToolFreehandSelect"
        Me.cmdToolFreehandSelect.Text = "Lasso Select"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'cmdToolDot
        '
        Me.cmdToolDot.OptionGroup = "tools"
        Me.cmdToolDot.Name = "cmdToolDot"
        Me.cmdToolDot.Text = "Dot"
        '
        'cmdToolGimp
        '
        Me.cmdToolGimp.OptionGroup = "tools"
        Me.cmdToolGimp.Name = "cmdToolGimp"
        Me.cmdToolGimp.Text = "Gimp"
        '
        'cmdToolCurvedGimp
        '
        Me.cmdToolCurvedGimp.OptionGroup = "tools"
        Me.cmdToolCurvedGimp.Name = "cmdToolCurvedGimp"
        Me.cmdToolCurvedGimp.Text = "Curved Gimp"
        '
        'cmdToolTally
        '
        Me.cmdToolTally.OptionGroup = "tools"
        Me.cmdToolTally.Name = "cmdToolTally"
        Me.cmdToolTally.Text = "Tally"
        '
        'cmdToolLeaf
        '
        Me.cmdToolLeaf.OptionGroup = "tools"
        Me.cmdToolLeaf.Name = "cmdToolLeaf"
        Me.cmdToolLeaf.Text = "Leaf"
        '
        'cmdToolRoseground
        '
        Me.cmdToolRoseground.OptionGroup = "tools"
        Me.cmdToolRoseground.Name = "cmdToolRoseground"
        Me.cmdToolRoseground.Text = "Roseground"
        '
        'cmdToolFan
        '
        Me.cmdToolFan.OptionGroup = "tools"
        Me.cmdToolFan.Name = "cmdToolFan"
        Me.cmdToolFan.Text = "Fan"
        '
        'cmdToolSpider
        '
        Me.cmdToolSpider.OptionGroup = "tools"
        Me.cmdToolSpider.Name = "cmdToolSpider"
        Me.cmdToolSpider.Text = "Spider"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'cmdShape
        '
        Me.cmdShape.OptionGroup = "tools"
        Me.cmdShape.Name = "cmdShape"
        Me.cmdShape.Text = "Shape"
        '
        'ddShapeKind
        '
        Me.ddShapeKind.Name = "ddShapeKind"
        Me.ddShapeKind.Text = "Shape Kind"
        '
        'cmdFilledShape
        '
        Me.cmdFilledShape.OptionGroup = "tools"
        Me.cmdFilledShape.Name = "cmdFilledShape"
        Me.cmdFilledShape.Text = "Filled Shape"
        '
        'ddFilledShapeKind
        '
        Me.ddFilledShapeKind.Name = "ddFilledShapeKind"
        Me.ddFilledShapeKind.Text = "Filled Shape Kind"
        '
        'cmdToolFreehandFill
        '
        Me.cmdToolFreehandFill.OptionGroup = "tools"
        Me.cmdToolFreehandFill.Name = "cmdToolFreehandFill"
        Me.cmdToolFreehandFill.Text = "Freehand Fill"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'cmdToolSmoothCurve
        '
        Me.cmdToolSmoothCurve.OptionGroup = "tools"
        Me.cmdToolSmoothCurve.Name = "cmdToolSmoothCurve"
        Me.cmdToolSmoothCurve.Text = "Smooth Curve"
        '
        'cmdToolTrailArtist
        '
        Me.cmdToolTrailArtist.OptionGroup = "tools"
        Me.cmdToolTrailArtist.Name = "cmdToolTrailArtist"
        Me.cmdToolTrailArtist.Text = "Trail Artist"
        '
        'cmdToolFreehandArtist
        '
        Me.cmdToolFreehandArtist.OptionGroup = "tools"
        Me.cmdToolFreehandArtist.Name = "cmdToolFreehandArtist"
        Me.cmdToolFreehandArtist.Text = "Freehand Artist"
        '
        'cmdToolArrowLine
        '
        Me.cmdToolArrowLine.OptionGroup = "tools"
        Me.cmdToolArrowLine.Name = "cmdToolArrowLine"
        Me.cmdToolArrowLine.Text = "Arrow Line"
        '
        'cmdToolText
        '
        Me.cmdToolText.OptionGroup = "tools"
        Me.cmdToolText.Name = "cmdToolText"
        Me.cmdToolText.Text = "Text"
        '
        'cmdToolPicture
        '
        Me.cmdToolPicture.OptionGroup = "tools"
        Me.cmdToolPicture.Name = "cmdToolPicture"
        Me.cmdToolPicture.Text = "Picture"
        '
        'mnuShapeCircle
        '
        Me.mnuShapeCircle.Tag = modEnums.ShapeType.SHAPE_CIRCLE
        Me.mnuShapeCircle.Name = "mnuShapeCircle"
        Me.mnuShapeCircle.Text = "Circle"
        '
        'mnuShapeSquare
        '
        Me.mnuShapeSquare.Tag = modEnums.ShapeType.SHAPE_SQUARE
        Me.mnuShapeSquare.Name = "mnuShapeSquare"
        Me.mnuShapeSquare.Text = "Square"
        '
        'mnuShapeRotSquare
        '
        Me.mnuShapeRotSquare.Tag = modEnums.ShapeType.SHAPE_ROTSQUARE
        Me.mnuShapeRotSquare.Name = "mnuShapeRotSquare"
        Me.mnuShapeRotSquare.Text = "Rotatable Square"
        '
        'mnuShapeDiamond
        '
        Me.mnuShapeDiamond.Tag = modEnums.ShapeType.SHAPE_DIAMOND
        Me.mnuShapeDiamond.Name = "mnuShapeDiamond"
        Me.mnuShapeDiamond.Text = "Diamond"
        '
        'mnuShapeTriangle
        '
        Me.mnuShapeTriangle.Tag = modEnums.ShapeType.SHAPE_TRIANGLE
        Me.mnuShapeTriangle.Name = "mnuShapeTriangle"
        Me.mnuShapeTriangle.Text = "Triangle"
        '
        'mnuShapePentagon
        '
        Me.mnuShapePentagon.Tag = modEnums.ShapeType.SHAPE_PENTAGON
        Me.mnuShapePentagon.Name = "mnuShapePentagon"
        Me.mnuShapePentagon.Text = "Pentagon"
        '
        'mnuShapeHexagon
        '
        Me.mnuShapeHexagon.Tag = modEnums.ShapeType.SHAPE_HEXAGON
        Me.mnuShapeHexagon.Name = "mnuShapeHexagon"
        Me.mnuShapeHexagon.Text = "Hexagon"
        '
        'mnuShapeStar
        '
        Me.mnuShapeStar.Tag = modEnums.ShapeType.SHAPE_STAR
        Me.mnuShapeStar.Name = "mnuShapeStar"
        Me.mnuShapeStar.Text = "Star"
        Me.ddShapeKind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShapeCircle, Me.mnuShapeSquare, Me.mnuShapeRotSquare, Me.mnuShapeDiamond, Me.mnuShapeTriangle, Me.mnuShapePentagon, Me.mnuShapeHexagon, Me.mnuShapeStar})
        '
        'mnuFilledShapeCircle
        '
        Me.mnuFilledShapeCircle.Tag = modEnums.ShapeType.SHAPE_CIRCLE
        Me.mnuFilledShapeCircle.Name = "mnuFilledShapeCircle"
        Me.mnuFilledShapeCircle.Text = "Circle"
        '
        'mnuFilledShapeSquare
        '
        Me.mnuFilledShapeSquare.Tag = modEnums.ShapeType.SHAPE_SQUARE
        Me.mnuFilledShapeSquare.Name = "mnuFilledShapeSquare"
        Me.mnuFilledShapeSquare.Text = "Square"
        '
        'mnuFilledShapeRotSquare
        '
        Me.mnuFilledShapeRotSquare.Tag = modEnums.ShapeType.SHAPE_ROTSQUARE
        Me.mnuFilledShapeRotSquare.Name = "mnuFilledShapeRotSquare"
        Me.mnuFilledShapeRotSquare.Text = "Rotatable Square"
        '
        'mnuFilledShapeDiamond
        '
        Me.mnuFilledShapeDiamond.Tag = modEnums.ShapeType.SHAPE_DIAMOND
        Me.mnuFilledShapeDiamond.Name = "mnuFilledShapeDiamond"
        Me.mnuFilledShapeDiamond.Text = "Diamond"
        '
        'mnuFilledShapeTriangle
        '
        Me.mnuFilledShapeTriangle.Tag = modEnums.ShapeType.SHAPE_TRIANGLE
        Me.mnuFilledShapeTriangle.Name = "mnuFilledShapeTriangle"
        Me.mnuFilledShapeTriangle.Text = "Triangle"
        '
        'mnuFilledShapePentagon
        '
        Me.mnuFilledShapePentagon.Tag = modEnums.ShapeType.SHAPE_PENTAGON
        Me.mnuFilledShapePentagon.Name = "mnuFilledShapePentagon"
        Me.mnuFilledShapePentagon.Text = "Pentagon"
        '
        'mnuFilledShapeHexagon
        '
        Me.mnuFilledShapeHexagon.Tag = modEnums.ShapeType.SHAPE_HEXAGON
        Me.mnuFilledShapeHexagon.Name = "mnuFilledShapeHexagon"
        Me.mnuFilledShapeHexagon.Text = "Hexagon"
        '
        'mnuFilledShapeStar
        '
        Me.mnuFilledShapeStar.Tag = modEnums.ShapeType.SHAPE_STAR
        Me.mnuFilledShapeStar.Name = "mnuFilledShapeStar"
        Me.mnuFilledShapeStar.Text = "Star"
        Me.ddFilledShapeKind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilledShapeCircle, Me.mnuFilledShapeSquare, Me.mnuFilledShapeRotSquare, Me.mnuFilledShapeDiamond, Me.mnuFilledShapeTriangle, Me.mnuFilledShapePentagon, Me.mnuFilledShapeHexagon, Me.mnuFilledShapeStar})
        '
        'stripTools
        '
        Me.stripTools.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripTools.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdToolSingleSelect, Me.cmdToolGroupSelect, Me.cmdToolFreehandSelect, Me.ToolStripSeparator13, Me.cmdToolDot, Me.cmdToolGimp, Me.cmdToolCurvedGimp, Me.cmdToolTally, Me.cmdToolLeaf, Me.cmdToolRoseground, Me.cmdToolFan, Me.cmdToolSpider, Me.ToolStripSeparator14, Me.cmdShape, Me.ddShapeKind, Me.cmdFilledShape, Me.ddFilledShapeKind, Me.cmdToolFreehandFill, Me.ToolStripSeparator15, Me.cmdToolSmoothCurve, Me.cmdToolTrailArtist, Me.cmdToolFreehandArtist, Me.cmdToolArrowLine, Me.cmdToolText, Me.cmdToolPicture})
        Me.stripTools.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripTools.Name = "stripTools"
        '
        'tabTools
        '
        Me.tabTools.Controls.Add(Me.stripTools)
        Me.tabTools.Name = "tabTools"
        Me.tabTools.Text = "Tools"
        Me.tabTools.UseVisualStyleBackColor = True
        '
        'chkShowGrid
        '
        Me.chkShowGrid.Name = "chkShowGrid"
        Me.chkShowGrid.Text = "Show Grid"
        '
        'chkSnapToGrid
        '
        Me.chkSnapToGrid.Name = "chkSnapToGrid"
        Me.chkSnapToGrid.Text = "Snap to Grid"
        '
        'chkShowGridOnTop
        '
        Me.chkShowGridOnTop.Name = "chkShowGridOnTop"
        Me.chkShowGridOnTop.Text = "Grid on Top"
        '
        'cmdGridType
        '
        Me.cmdGridType.Name = "cmdGridType"
        Me.cmdGridType.Text = "Grid Type..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'chkTinyDots
        '
        Me.chkTinyDots.Name = "chkTinyDots"
        Me.chkTinyDots.Text = "Tiny Dots"
        '
        'chkStandardDots
        '
        Me.chkStandardDots.Name = "chkStandardDots"
        Me.chkStandardDots.Text = "Standard Dots"
        '
        'chkLargeDots
        '
        Me.chkLargeDots.Name = "chkLargeDots"
        Me.chkLargeDots.Text = "Large Dots"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'chkNoLines
        '
        Me.chkNoLines.Name = "chkNoLines"
        Me.chkNoLines.Text = "No Lines"
        '
        'chkStandardLines
        '
        Me.chkStandardLines.Name = "chkStandardLines"
        Me.chkStandardLines.Text = "Standard Lines"
        '
        'chkTambourLines
        '
        Me.chkTambourLines.Name = "chkTambourLines"
        Me.chkTambourLines.Text = "Tambour Lines"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        '
        'cmdBasicGround
        '
        Me.cmdBasicGround.Name = "cmdBasicGround"
        Me.cmdBasicGround.Text = "Basic Ground"
        '
        'cmdRosegroundGround
        '
        Me.cmdRosegroundGround.Name = "cmdRosegroundGround"
        Me.cmdRosegroundGround.Text = "Roseground Ground"
        '
        'cmdHoneycombGround
        '
        Me.cmdHoneycombGround.Name = "cmdHoneycombGround"
        Me.cmdHoneycombGround.Text = "Honeycomb Ground"
        '
        'cmdFlandersGround
        '
        Me.cmdFlandersGround.Name = "cmdFlandersGround"
        Me.cmdFlandersGround.Text = "Flanders Ground"
        '
        'cmdKatGround
        '
        Me.cmdKatGround.Name = "cmdKatGround"
        Me.cmdKatGround.Text = "Kat Ground"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'sliderBoldGridRepeat
        '
        Me.sliderBoldGridRepeat.Minimum = 0
        Me.sliderBoldGridRepeat.Maximum = 50
        Me.sliderBoldGridRepeat.Value = 10
        Me.sliderBoldGridRepeat.Name = "sliderBoldGridRepeat"
        Me.sliderBoldGridRepeat.Text = "Bold Line Repeat"
        '
        'colpickGridDotColour
        '
        Me.colpickGridDotColour.Name = "colpickGridDotColour"
        Me.colpickGridDotColour.Text = "Dot Colour"
        '
        'colpickGridLineColour
        '
        Me.colpickGridLineColour.Name = "colpickGridLineColour"
        Me.colpickGridLineColour.Text = "Line Colour"
        '
        'colpickGridHighlightColour
        '
        Me.colpickGridHighlightColour.Name = "colpickGridHighlightColour"
        Me.colpickGridHighlightColour.Text = "Highlight Colour"
        '
        'colpickGridBackgroundColour
        '
        Me.colpickGridBackgroundColour.Name = "colpickGridBackgroundColour"
        Me.colpickGridBackgroundColour.Text = "Background Colour"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'chkShowGuidelines
        '
        Me.chkShowGuidelines.Name = "chkShowGuidelines"
        Me.chkShowGuidelines.Text = "Show Guidelines"
        '
        'colpickGuidelineColour
        '
        Me.colpickGuidelineColour.Name = "colpickGuidelineColour"
        Me.colpickGuidelineColour.Text = "Guideline Colour"
        '
        'cmdGuidelines
        '
        Me.cmdGuidelines.Name = "cmdGuidelines"
        Me.cmdGuidelines.Text = "Guidelines..."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'cmdSavePreferences
        '
        Me.cmdSavePreferences.Name = "cmdSavePreferences"
        Me.cmdSavePreferences.Text = "Save Grid as Default"
        '
        'cmdResetToDefault
        '
        Me.cmdResetToDefault.Name = "cmdResetToDefault"
        Me.cmdResetToDefault.Text = "Reset to Default"
        '
        'stripGrid
        '
        Me.stripGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripGrid.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chkShowGrid, Me.chkSnapToGrid, Me.chkShowGridOnTop, Me.cmdGridType, Me.ToolStripSeparator16, Me.chkTinyDots, Me.chkStandardDots, Me.chkLargeDots, Me.ToolStripSeparator17, Me.chkNoLines, Me.chkStandardLines, Me.chkTambourLines, Me.ToolStripSeparator18, Me.cmdBasicGround, Me.cmdRosegroundGround, Me.cmdHoneycombGround, Me.cmdFlandersGround, Me.cmdKatGround, Me.ToolStripSeparator19, Me.sliderBoldGridRepeat, Me.colpickGridDotColour, Me.colpickGridLineColour, Me.colpickGridHighlightColour, Me.colpickGridBackgroundColour, Me.ToolStripSeparator20, Me.chkShowGuidelines, Me.colpickGuidelineColour, Me.cmdGuidelines, Me.ToolStripSeparator21, Me.cmdSavePreferences, Me.cmdResetToDefault})
        Me.stripGrid.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripGrid.Name = "stripGrid"
        '
        'tabGrid
        '
        Me.tabGrid.Controls.Add(Me.stripGrid)
        Me.tabGrid.Name = "tabGrid"
        Me.tabGrid.Text = "Grid"
        Me.tabGrid.UseVisualStyleBackColor = True
        '
        'comboCurrentLayer
        '
        Me.comboCurrentLayer.Name = "comboCurrentLayer"
        Me.comboCurrentLayer.Size = New System.Drawing.Size(180, 23)
        '
        'lblCurrentLayerNumElements
        '
        Me.lblCurrentLayerNumElements.Name = "lblCurrentLayerNumElements"
        Me.lblCurrentLayerNumElements.Text = "0 Elements"
        '
        'colpickLayerColour
        '
        Me.colpickLayerColour.Name = "colpickLayerColour"
        Me.colpickLayerColour.Text = "Layer Colour"
        '
        'swLayerOn
        '
        Me.swLayerOn.OnText = "Layer Visible"
        Me.swLayerOn.OffText = "Layer Hidden"
        Me.swLayerOn.Name = "swLayerOn"
        '
        'swLayerLock
        '
        Me.swLayerLock.OnText = "Layer Unlocked"
        Me.swLayerLock.OffText = "Layer Locked"
        Me.swLayerLock.Name = "swLayerLock"
        '
        'swUseLayerColours
        '
        Me.swUseLayerColours.OnText = "Layer Colours On"
        Me.swUseLayerColours.OffText = "Layer Colours Off"
        Me.swUseLayerColours.Name = "swUseLayerColours"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        '
        'cmdToFront
        '
        Me.cmdToFront.Name = "cmdToFront"
        Me.cmdToFront.Text = "To Top Layer"
        '
        'cmdToBack
        '
        Me.cmdToBack.Name = "cmdToBack"
        Me.cmdToBack.Text = "To Bottom Layer"
        '
        'cmdForward1Layer
        '
        Me.cmdForward1Layer.Name = "cmdForward1Layer"
        Me.cmdForward1Layer.Text = "Forward 1 Layer"
        '
        'cmdBack1Layer
        '
        Me.cmdBack1Layer.Name = "cmdBack1Layer"
        Me.cmdBack1Layer.Text = "Back 1 Layer"
        '
        'cmdToCurrentLayer
        '
        Me.cmdToCurrentLayer.Name = "cmdToCurrentLayer"
        Me.cmdToCurrentLayer.Text = "To Current Layer"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        '
        'cmdLayers
        '
        Me.cmdLayers.Name = "cmdLayers"
        Me.cmdLayers.Text = "Layers..."
        '
        'stripLayers
        '
        Me.stripLayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripLayers.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripLayers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.comboCurrentLayer, Me.lblCurrentLayerNumElements, Me.colpickLayerColour, Me.swLayerOn, Me.swLayerLock, Me.swUseLayerColours, Me.ToolStripSeparator22, Me.cmdToFront, Me.cmdToBack, Me.cmdForward1Layer, Me.cmdBack1Layer, Me.cmdToCurrentLayer, Me.ToolStripSeparator23, Me.cmdLayers})
        Me.stripLayers.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripLayers.Name = "stripLayers"
        '
        'tabLayers
        '
        Me.tabLayers.Controls.Add(Me.stripLayers)
        Me.tabLayers.Name = "tabLayers"
        Me.tabLayers.Text = "Layers"
        Me.tabLayers.UseVisualStyleBackColor = True
        '
        'cmdLoadBackground
        '
        Me.cmdLoadBackground.Name = "cmdLoadBackground"
        Me.cmdLoadBackground.Text = "Load Background..."
        '
        'cmdClearBackground
        '
        Me.cmdClearBackground.Name = "cmdClearBackground"
        Me.cmdClearBackground.Text = "Clear Background"
        '
        'SwitchBackgroundOn
        '
        Me.SwitchBackgroundOn.OnText = "Background On"
        Me.SwitchBackgroundOn.OffText = "Background Off"
        Me.SwitchBackgroundOn.Name = "SwitchBackgroundOn"
        '
        'SliderBackgroundAngle
        '
        Me.SliderBackgroundAngle.Minimum = 0
        Me.SliderBackgroundAngle.Maximum = 360
        Me.SliderBackgroundAngle.Name = "SliderBackgroundAngle"
        Me.SliderBackgroundAngle.Text = "Background Angle"
        '
        'cmdToolBackgroundAdjustMode
        '
        Me.cmdToolBackgroundAdjustMode.Name = "cmdToolBackgroundAdjustMode"
        Me.cmdToolBackgroundAdjustMode.Text = "Adjust Background"
        '
        'stripBackground
        '
        Me.stripBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripBackground.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripBackground.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLoadBackground, Me.cmdClearBackground, Me.SwitchBackgroundOn, Me.SliderBackgroundAngle, Me.cmdToolBackgroundAdjustMode})
        Me.stripBackground.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripBackground.Name = "stripBackground"
        '
        'tabBackground
        '
        Me.tabBackground.Controls.Add(Me.stripBackground)
        Me.tabBackground.Name = "tabBackground"
        Me.tabBackground.Text = "Background"
        Me.tabBackground.UseVisualStyleBackColor = True
        '
        'cmdLoadMotif
        '
        Me.cmdLoadMotif.Name = "cmdLoadMotif"
        Me.cmdLoadMotif.Text = "Load Motif..."
        '
        'cmdSaveMotif
        '
        Me.cmdSaveMotif.Name = "cmdSaveMotif"
        Me.cmdSaveMotif.Text = "Save Motif..."
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        '
        'cmdImportMotifs
        '
        Me.cmdImportMotifs.Name = "cmdImportMotifs"
        Me.cmdImportMotifs.Text = "Import Motifs..."
        '
        'cmdBackupMotifs
        '
        Me.cmdBackupMotifs.Name = "cmdBackupMotifs"
        Me.cmdBackupMotifs.Text = "Back Up Motifs..."
        '
        'cmdRestoreMotifs
        '
        Me.cmdRestoreMotifs.Name = "cmdRestoreMotifs"
        Me.cmdRestoreMotifs.Text = "Restore Motifs..."
        '
        'stripMotifs
        '
        Me.stripMotifs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripMotifs.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripMotifs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLoadMotif, Me.cmdSaveMotif, Me.ToolStripSeparator24, Me.cmdImportMotifs, Me.cmdBackupMotifs, Me.cmdRestoreMotifs})
        Me.stripMotifs.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripMotifs.Name = "stripMotifs"
        '
        'tabMotifs
        '
        Me.tabMotifs.Controls.Add(Me.stripMotifs)
        Me.tabMotifs.Name = "tabMotifs"
        Me.tabMotifs.Text = "Motifs"
        Me.tabMotifs.UseVisualStyleBackColor = True
        '
        'chkShowRulers
        '
        Me.chkShowRulers.Name = "chkShowRulers"
        Me.chkShowRulers.Text = "Show Rulers"
        '
        'swRulerCMInch
        '
        Me.swRulerCMInch.OnText = "Ruler: Inches"
        Me.swRulerCMInch.OffText = "Ruler: cm"
        Me.swRulerCMInch.Name = "swRulerCMInch"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'cmdPreferences
        '
        Me.cmdPreferences.Name = "cmdPreferences"
        Me.cmdPreferences.Text = "Preferences..."
        '
        'cmdAbout
        '
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Text = "About..."
        '
        'cmdCheckUpdates
        '
        Me.cmdCheckUpdates.Name = "cmdCheckUpdates"
        Me.cmdCheckUpdates.Text = "Check for Updates..."
        '
        'stripView
        '
        Me.stripView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripView.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.chkShowRulers, Me.swRulerCMInch, Me.ToolStripSeparator25, Me.cmdPreferences, Me.cmdAbout, Me.cmdCheckUpdates})
        Me.stripView.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripView.Name = "stripView"
        '
        'tabView
        '
        Me.tabView.Controls.Add(Me.stripView)
        Me.tabView.Name = "tabView"
        Me.tabView.Text = "View"
        Me.tabView.UseVisualStyleBackColor = True
        '
        'cmdExportPDF
        '
        Me.cmdExportPDF.Name = "cmdExportPDF"
        Me.cmdExportPDF.Text = "Export PDF..."
        '
        'cmdExportEPS
        '
        Me.cmdExportEPS.Name = "cmdExportEPS"
        Me.cmdExportEPS.Text = "Export EPS..."
        '
        'cmdExportJPG
        '
        Me.cmdExportJPG.Name = "cmdExportJPG"
        Me.cmdExportJPG.Text = "Export JPG..."
        '
        'cmdExportPNG
        '
        Me.cmdExportPNG.Name = "cmdExportPNG"
        Me.cmdExportPNG.Text = "Export PNG..."
        '
        'stripExport
        '
        Me.stripExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stripExport.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.stripExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdExportPDF, Me.cmdExportEPS, Me.cmdExportJPG, Me.cmdExportPNG})
        Me.stripExport.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.stripExport.Name = "stripExport"
        '
        'tabExport
        '
        Me.tabExport.Controls.Add(Me.stripExport)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Text = "Export"
        Me.tabExport.UseVisualStyleBackColor = True
        '
        'pmCut
        '
        Me.pmCut.Name = "pmCut"
        Me.pmCut.Text = "Cut"
        '
        'pmCopy
        '
        Me.pmCopy.Name = "pmCopy"
        Me.pmCopy.Text = "Copy"
        '
        'pmPaste
        '
        Me.pmPaste.Name = "pmPaste"
        Me.pmPaste.Text = "Paste"
        '
        'pmDelete
        '
        Me.pmDelete.Name = "pmDelete"
        Me.pmDelete.Text = "Delete"
        '
        'pmDuplicate
        '
        Me.pmDuplicate.Name = "pmDuplicate"
        Me.pmDuplicate.Text = "Duplicate"
        '
        'pmEdit
        '
        Me.pmEdit.Name = "pmEdit"
        Me.pmEdit.Text = "Edit Text..."
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'sliderPopupChangeSize
        '
        Me.sliderPopupChangeSize.Minimum = 1
        Me.sliderPopupChangeSize.Maximum = 100
        Me.sliderPopupChangeSize.Value = 1
        Me.sliderPopupChangeSize.Name = "sliderPopupChangeSize"
        Me.sliderPopupChangeSize.Text = "Size"
        '
        'cmdPopupChangeColour
        '
        Me.cmdPopupChangeColour.Name = "cmdPopupChangeColour"
        Me.cmdPopupChangeColour.Text = "Change Colour..."
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        '
        'pmToFront
        '
        Me.pmToFront.Name = "pmToFront"
        Me.pmToFront.Text = "To Top Layer"
        '
        'pmToBack
        '
        Me.pmToBack.Name = "pmToBack"
        Me.pmToBack.Text = "To Bottom Layer"
        '
        'pmForward1Layer
        '
        Me.pmForward1Layer.Name = "pmForward1Layer"
        Me.pmForward1Layer.Text = "Forward 1 Layer"
        '
        'pmBack1Layer
        '
        Me.pmBack1Layer.Name = "pmBack1Layer"
        Me.pmBack1Layer.Text = "Back 1 Layer"
        '
        'pmToCurrentLayer
        '
        Me.pmToCurrentLayer.Name = "pmToCurrentLayer"
        Me.pmToCurrentLayer.Text = "To Current Layer"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        '
        'pm1Twist
        '
        Me.pm1Twist.Name = "pm1Twist"
        Me.pm1Twist.Text = "1 Twist"
        '
        'pm2Twists
        '
        Me.pm2Twists.Name = "pm2Twists"
        Me.pm2Twists.Text = "2 Twists"
        '
        'pm3Twists
        '
        Me.pm3Twists.Name = "pm3Twists"
        Me.pm3Twists.Text = "3 Twists"
        '
        'pm4Twists
        '
        Me.pm4Twists.Name = "pm4Twists"
        Me.pm4Twists.Text = "4 Twists"
        '
        'pmDelTwists
        '
        Me.pmDelTwists.Name = "pmDelTwists"
        Me.pmDelTwists.Text = "Delete Twist"
        '
        'pmDeleteAllTwists
        '
        Me.pmDeleteAllTwists.Name = "pmDeleteAllTwists"
        Me.pmDeleteAllTwists.Text = "Delete All Twists"
        '
        'ctxEdit
        '
        Me.ctxEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pmCut, Me.pmCopy, Me.pmPaste, Me.pmDelete, Me.pmDuplicate, Me.pmEdit, Me.ToolStripSeparator26, Me.sliderPopupChangeSize, Me.cmdPopupChangeColour, Me.ToolStripSeparator27, Me.pmToFront, Me.pmToBack, Me.pmForward1Layer, Me.pmBack1Layer, Me.pmToCurrentLayer, Me.ToolStripSeparator28, Me.pm1Twist, Me.pm2Twists, Me.pm3Twists, Me.pm4Twists, Me.pmDelTwists, Me.pmDeleteAllTwists})
        Me.ctxEdit.Name = "ctxEdit"
        '
        'lblStatusX
        '
        Me.lblStatusX.Name = "lblStatusX"
        Me.lblStatusX.Text = "X:"
        '
        'lblStatusY
        '
        Me.lblStatusY.Name = "lblStatusY"
        Me.lblStatusY.Text = "Y:"
        '
        'lblStatusLayer
        '
        Me.lblStatusLayer.Name = "lblStatusLayer"
        '
        'lblStatusSelected
        '
        Me.lblStatusSelected.Name = "lblStatusSelected"
        '
        'lblStatusTimeSinceSave
        '
        Me.lblStatusTimeSinceSave.Name = "lblStatusTimeSinceSave"
        '
        'zoomSliderCtrl
        '
        Me.zoomSliderCtrl.Minimum = 0
        Me.zoomSliderCtrl.Maximum = 200
        Me.zoomSliderCtrl.Value = 100
        Me.zoomSliderCtrl.Name = "zoomSliderCtrl"
        Me.zoomSliderCtrl.Text = "100%"
        '
        'statusMain
        '
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusX, Me.lblStatusY, Me.lblStatusLayer, Me.lblStatusSelected, Me.lblStatusTimeSinceSave, Me.zoomSliderCtrl})
        Me.statusMain.Name = "statusMain"
        '
        'tabRibbon
        '
        Me.tabRibbon.Controls.Add(Me.tabFile)
        Me.tabRibbon.Controls.Add(Me.tabHome)
        Me.tabRibbon.Controls.Add(Me.tabEdit)
        Me.tabRibbon.Controls.Add(Me.tabTools)
        Me.tabRibbon.Controls.Add(Me.tabGrid)
        Me.tabRibbon.Controls.Add(Me.tabLayers)
        Me.tabRibbon.Controls.Add(Me.tabBackground)
        Me.tabRibbon.Controls.Add(Me.tabMotifs)
        Me.tabRibbon.Controls.Add(Me.tabView)
        Me.tabRibbon.Controls.Add(Me.tabExport)
        Me.tabRibbon.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabRibbon.Name = "tabRibbon"
        Me.tabRibbon.SelectedIndex = 0
        Me.tabRibbon.Size = New System.Drawing.Size(1060, 124)
        '
        'openFileDialog1
        '
        Me.openFileDialog1.Filter = "Lace Designs (*.lc8;*.lc7;*.lc6;*.lc5)|*.lc8;*.lc7;*.lc6;*.lc5|Lace 8 Designs (*.lc8)|*.lc8|Older Lace Designs (*.lc7;*.lc6;*.lc5)|*.lc7;*.lc6;*.lc5"
        '
        'saveFileDialog1
        '
        Me.saveFileDialog1.DefaultExt = "lc8"
        Me.saveFileDialog1.Filter = "Lace 8 Designs (*.lc8)|*.lc8"
        '
        'ExportFileDialog
        '
        Me.ExportFileDialog.AddExtension = True
        '
        'OpenBitmapDialog
        '
        Me.OpenBitmapDialog.Filter = "Pictures (*.bmp;*.jpg;*.jpeg;*.png;*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.gif"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1060, 680)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.tabRibbon)
        Me.EnableGlass = False
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.Text = "Lace 8"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.stripFile.ResumeLayout(False)
        Me.stripFile.PerformLayout()
        Me.stripHome.ResumeLayout(False)
        Me.stripHome.PerformLayout()
        Me.stripEdit.ResumeLayout(False)
        Me.stripEdit.PerformLayout()
        Me.stripTools.ResumeLayout(False)
        Me.stripTools.PerformLayout()
        Me.stripGrid.ResumeLayout(False)
        Me.stripGrid.PerformLayout()
        Me.stripLayers.ResumeLayout(False)
        Me.stripLayers.PerformLayout()
        Me.stripBackground.ResumeLayout(False)
        Me.stripBackground.PerformLayout()
        Me.stripMotifs.ResumeLayout(False)
        Me.stripMotifs.PerformLayout()
        Me.stripView.ResumeLayout(False)
        Me.stripView.PerformLayout()
        Me.stripExport.ResumeLayout(False)
        Me.stripExport.PerformLayout()
        Me.ctxEdit.ResumeLayout(False)
        Me.ctxEdit.PerformLayout()
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        Me.tabFile.ResumeLayout(False)
        Me.tabFile.PerformLayout()
        Me.tabHome.ResumeLayout(False)
        Me.tabHome.PerformLayout()
        Me.tabEdit.ResumeLayout(False)
        Me.tabEdit.PerformLayout()
        Me.tabTools.ResumeLayout(False)
        Me.tabTools.PerformLayout()
        Me.tabGrid.ResumeLayout(False)
        Me.tabGrid.PerformLayout()
        Me.tabLayers.ResumeLayout(False)
        Me.tabLayers.PerformLayout()
        Me.tabBackground.ResumeLayout(False)
        Me.tabBackground.PerformLayout()
        Me.tabMotifs.ResumeLayout(False)
        Me.tabMotifs.PerformLayout()
        Me.tabView.ResumeLayout(False)
        Me.tabView.PerformLayout()
        Me.tabExport.ResumeLayout(False)
        Me.tabExport.PerformLayout()
        Me.tabRibbon.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdNew As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdNewFromTemplate As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdNewFromExisting As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdOpen As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdSave As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSaveAs As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdCloseDesign As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdPrint As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdExit As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripFile As System.Windows.Forms.ToolStrip
    Public WithEvents tabFile As System.Windows.Forms.TabPage
    Public WithEvents cmdUndo As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdRedo As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdCut As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdCopy As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdPaste As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdDelete As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdSelectAll As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSelectAllLayer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSelectAllType As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdDeselectAll As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSelectDuplicates As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdEdit As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdGroup As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdUngroup As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdDuplicate As DevComponents.DotNetBar.ButtonItem
    Public WithEvents SliderDupX As DevComponents.DotNetBar.SliderItem
    Public WithEvents SliderDupY As DevComponents.DotNetBar.SliderItem
    Public WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdColoursAndWidths As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripHome As System.Windows.Forms.ToolStrip
    Public WithEvents tabHome As System.Windows.Forms.TabPage
    Public WithEvents cmdFlip As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdRotate As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdRotateRoundPoint As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSetAngle As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdToDots As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToDotDash As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToTrail As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToFootside As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmd1Twist As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmd2Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmd3Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmd4Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdDelTwists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdDeleteAllTwists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdArrowSimple As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdArrowSmallSimple As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdArrowTriangle As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdArrowSmallTriangle As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdArrowRXP As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SliderStarPoints As DevComponents.DotNetBar.SliderItem
    Public WithEvents SliderStarDepth As DevComponents.DotNetBar.SliderItem
    Public WithEvents chkShowCurveNodes As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents stripEdit As System.Windows.Forms.ToolStrip
    Public WithEvents tabEdit As System.Windows.Forms.TabPage
    Public WithEvents cmdToolSingleSelect As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolGroupSelect As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolFreehandSelect As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdToolDot As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolGimp As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolCurvedGimp As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolTally As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolLeaf As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolRoseground As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolFan As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolSpider As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdShape As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ddShapeKind As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents cmdFilledShape As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ddFilledShapeKind As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents cmdToolFreehandFill As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdToolSmoothCurve As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolTrailArtist As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolFreehandArtist As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolArrowLine As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolText As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToolPicture As DevComponents.DotNetBar.ButtonItem
    Public WithEvents mnuShapeCircle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeSquare As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeRotSquare As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeDiamond As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeTriangle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapePentagon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeHexagon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuShapeStar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeCircle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeSquare As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeRotSquare As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeDiamond As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeTriangle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapePentagon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeHexagon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFilledShapeStar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents stripTools As System.Windows.Forms.ToolStrip
    Public WithEvents tabTools As System.Windows.Forms.TabPage
    Public WithEvents chkShowGrid As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkSnapToGrid As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkShowGridOnTop As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents cmdGridType As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents chkTinyDots As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkStandardDots As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkLargeDots As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents chkNoLines As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkStandardLines As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents chkTambourLines As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdBasicGround As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdRosegroundGround As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdHoneycombGround As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdFlandersGround As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdKatGround As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents sliderBoldGridRepeat As DevComponents.DotNetBar.SliderItem
    Public WithEvents colpickGridDotColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents colpickGridLineColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents colpickGridHighlightColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents colpickGridBackgroundColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents chkShowGuidelines As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents colpickGuidelineColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents cmdGuidelines As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdSavePreferences As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdResetToDefault As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripGrid As System.Windows.Forms.ToolStrip
    Public WithEvents tabGrid As System.Windows.Forms.TabPage
    Public WithEvents comboCurrentLayer As DevComponents.DotNetBar.ComboBoxItem
    Public WithEvents lblCurrentLayerNumElements As DevComponents.DotNetBar.LabelItem
    Public WithEvents colpickLayerColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents swLayerOn As DevComponents.DotNetBar.SwitchButtonItem
    Public WithEvents swLayerLock As DevComponents.DotNetBar.SwitchButtonItem
    Public WithEvents swUseLayerColours As DevComponents.DotNetBar.SwitchButtonItem
    Public WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdToFront As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToBack As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdForward1Layer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdBack1Layer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdToCurrentLayer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdLayers As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripLayers As System.Windows.Forms.ToolStrip
    Public WithEvents tabLayers As System.Windows.Forms.TabPage
    Public WithEvents cmdLoadBackground As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdClearBackground As DevComponents.DotNetBar.ButtonItem
    Public WithEvents SwitchBackgroundOn As DevComponents.DotNetBar.SwitchButtonItem
    Public WithEvents SliderBackgroundAngle As DevComponents.DotNetBar.SliderItem
    Public WithEvents cmdToolBackgroundAdjustMode As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripBackground As System.Windows.Forms.ToolStrip
    Public WithEvents tabBackground As System.Windows.Forms.TabPage
    Public WithEvents cmdLoadMotif As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdSaveMotif As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdImportMotifs As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdBackupMotifs As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdRestoreMotifs As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripMotifs As System.Windows.Forms.ToolStrip
    Public WithEvents tabMotifs As System.Windows.Forms.TabPage
    Public WithEvents chkShowRulers As DevComponents.DotNetBar.CheckBoxItem
    Public WithEvents swRulerCMInch As DevComponents.DotNetBar.SwitchButtonItem
    Public WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents cmdPreferences As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdAbout As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdCheckUpdates As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripView As System.Windows.Forms.ToolStrip
    Public WithEvents tabView As System.Windows.Forms.TabPage
    Public WithEvents cmdExportPDF As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdExportEPS As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdExportJPG As DevComponents.DotNetBar.ButtonItem
    Public WithEvents cmdExportPNG As DevComponents.DotNetBar.ButtonItem
    Public WithEvents stripExport As System.Windows.Forms.ToolStrip
    Public WithEvents tabExport As System.Windows.Forms.TabPage
    Public WithEvents pmCut As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmCopy As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmPaste As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmDelete As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmDuplicate As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmEdit As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents sliderPopupChangeSize As DevComponents.DotNetBar.SliderItem
    Public WithEvents cmdPopupChangeColour As DevComponents.DotNetBar.ColorPickerDropDown
    Public WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents pmToFront As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmToBack As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmForward1Layer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmBack1Layer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmToCurrentLayer As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents pm1Twist As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pm2Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pm3Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pm4Twists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmDelTwists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents pmDeleteAllTwists As DevComponents.DotNetBar.ButtonItem
    Public WithEvents ctxEdit As System.Windows.Forms.ContextMenuStrip
    Public WithEvents lblStatusX As DevComponents.DotNetBar.LabelItem
    Public WithEvents lblStatusY As DevComponents.DotNetBar.LabelItem
    Public WithEvents lblStatusLayer As DevComponents.DotNetBar.LabelItem
    Public WithEvents lblStatusSelected As DevComponents.DotNetBar.LabelItem
    Public WithEvents lblStatusTimeSinceSave As DevComponents.DotNetBar.LabelItem
    Public WithEvents zoomSliderCtrl As DevComponents.DotNetBar.SliderItem
    Public WithEvents statusMain As System.Windows.Forms.StatusStrip
    Public WithEvents tabRibbon As System.Windows.Forms.TabControl
    Public WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Public WithEvents ExportFileDialog As System.Windows.Forms.SaveFileDialog
    Public WithEvents OpenBitmapDialog As System.Windows.Forms.OpenFileDialog
End Class
