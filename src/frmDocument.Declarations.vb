#Region " Imports "

Imports System.Threading
Imports DevComponents.DotNetBar
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class frmDocument
    Inherits Office2007Form

#Region " Windows Form Designer generated code "

#End Region

#Region "various constructors and global declarations"

    ''' <summary>
    ''' The array bound is the upper index, so this holds 1001 points (0 to 1000). DrawCurve below
    ''' holds 10011.
    ''' </summary>
    Property AddCurve As Point() = New Point(1000) {}

    Property DrawCurve As PointF() = New PointF(10010) {}

    ''' <summary>
    ''' A new document starts marked as unchanged.
    ''' </summary>
    Property DocumentChanged As Boolean = False

    Property FileName As String = ""
    ''' <summary>
    ''' This field initializer runs whichever constructor is used, so each frmDocument owns one
    ''' frmRotate from the moment it is created.
    ''' </summary>
    Private frotateroundpoint As New frmRotate

    ''' <summary>
    ''' Bound 4 gives five widths, indexes 0 to 4.
    ''' </summary>
    Private EPSWidths(4) As Single

    ''' <summary>
    ''' This constructor only sets up empty defaults. It has no parent form, so no timer, folder or
    ''' saved grid settings are applied.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The parameterless constructor builds plain new grid and ruler objects, while the frmMain
        ' constructor loads them with LoadDefault.
        Me.Grid = New clsGridParams
        Me.RulerPrefs = New clsRulerPrefs
        Me.ScaleFactor = 1
        Me.Draw = New modStructures.DrawParams
        Me.Colours = New modStructures.DrawColours
        Me.PrintItems = New PrintItemsStruct
        ' LoadDefault can return Nothing. In that case 20 layers are built and named with the
        ' resource prefix and 1 to 20, so index 0 is shown as layer 1.
        Me.Layers = modStructures.LaceLayers.LoadDefault()
        If Me.Layers Is Nothing Then
            Me.Layers = New modStructures.LaceLayers
            For i = 0 To 19
                Me.Layers.LayerName(i) = My.Resources.Layer__ & (i + 1).ToString
            Next
        End If
        Me.Items = New List(Of clsLaceItem)
        Me.UndoItems = New List(Of clsLaceItem)
        Me.RedoItems = New List(Of clsLaceItem)
        Me.Guidelines = New List(Of Guideline)
        Me.MotifItems = New List(Of clsLaceItem)
        Me.background = New clsBackground
        Me.copybackground = New clsBackground
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Builds a document window as an MDI child of par. Grid and ruler preferences are loaded
    ''' before InitializeComponent so they are ready when ruler visibility is applied after it.
    ''' Everything else is reset to an idle state with no tool action in progress.
    ''' </summary>
    Public Sub New(ByVal par As frmMain, ByVal Title As String)

        Me.DoubleBuffered = True
        Me.IsLogGrid = False
        Me.MotifFolder = ""
        Me.MotifSection = ""
        Me.TimerAutobackup = New System.Windows.Forms.Timer
        Me.zooming = False

        Me.MyMotifs = MotifCollection.LoadDefault("")

        ' Loaded before InitializeComponent; RulerPrefs is read further down to show or hide the
        ' rulers.
        Me.Grid = clsGridParams.LoadDefault()
        Me.RulerPrefs = clsRulerPrefs.LoadDefault()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If par.gPrefs.AutoSaveMins = 0 Then
            ' An AutoSaveMins of 0 switches automatic backup off completely rather than giving a
            ' zero interval.
            TimerAutobackup.Enabled = False
        Else
            ' AutoSaveMins is in minutes and Interval in milliseconds, so 10 minutes gives 600000,
            ' the same as the designer default.
            TimerAutobackup.Interval = par.gPrefs.AutoSaveMins * 60000
            TimerAutobackup.Enabled = True

        End If
        ' The timer ticks about every 0.9 seconds. StartTime is taken just after it starts, so
        ' tick handlers can measure elapsed time from that moment.
        Me.LastSaveTimer.Interval = 900
        Me.LastSaveTimer.Start()
        Me.LastSaveTimer.Enabled = True
        Me.StartTime = Now
        Me.CurrentMotifPath = ""
        Me.PrintThread = My.Resources.Not_Specified__

        Me.SnapIsGlobal = False
        Me.CurrentTool = modEnums.ToolType.TOOL_POINTER
        Me.CurrentShape = modEnums.ShapeType.SHAPE_CIRCLE
        Me.WindowState = FormWindowState.Maximized
        ' This makes the window an MDI child of par. par must not be Nothing, because its
        ' preferences are read above.
        Me.MdiParent = par
        Me.Text = Title
        ' The dialogs are also created in InitializeComponent, so their starting folder can only
        ' be set after it.
        Me.saveMotifDialog.InitialDirectory = par.gPrefs.DefDir
        Me.openMotifBackupDialog1.InitialDirectory = par.gPrefs.DefDir

        ' The document opens at a scale factor of 1.
        Me.ScaleFactor = 1
        Me.FillActive = False
        Me.Reviewing = False
        Me.PrintingActive = False
        Me.ExportActive = False
        ' The rulers only exist after InitializeComponent, so their visibility has to be set after
        ' that call.
        Me.hRuler.Visible = Me.RulerPrefs.RulersVisible
        Me.vRuler.Visible = Me.RulerPrefs.RulersVisible
        Me.FillID = 0
        ' GUID starts at 1 for each new document window.
        Me.GUID = 1
        Me.GroupGUID = New Guid
        Me.Draw = modStructures.DrawParams.LoadDefault()

        Me.Colours = modStructures.DrawColours.LoadDefault()

        Me.MPressed = False
        Me.EditItem = Nothing
        Me.DrawingTwists = 0

        Me.background = New clsBackground
        Me.copybackground = New clsBackground
        Me.UndoPossible = False
        Me.RedoPossible = False
        ' This uses the same fallback as the parameterless constructor, giving 20 resource-named
        ' layers when LoadDefault returns Nothing.
        Me.Layers = modStructures.LaceLayers.LoadDefault()
        If Me.Layers Is Nothing Then
            Me.Layers = New modStructures.LaceLayers
            For i = 0 To 19
                Me.Layers.LayerName(i) = My.Resources.Layer__ & (i + 1).ToString
            Next
        End If
        ' All item lists start empty, including undo and redo, which matches UndoPossible and
        ' RedoPossible being False.
        Me.Items = New List(Of clsLaceItem)
        Me.UndoItems = New List(Of clsLaceItem)
        Me.RedoItems = New List(Of clsLaceItem)
        Me.Guidelines = New List(Of Guideline)
        Me.MotifItems = New List(Of clsLaceItem)
        Me.UndoPossible = False
        Me.GlobalPrintXOff = 0
        Me.GlobalPrintYOff = 0
        Me.ForceBlack = False
        Me.LoadPreview = False
        Me.MovingActive = False
        Me.DrawingActive = False
        Me.DraggingActive = False
        Me.DrawingSelectBox = False
        Me.ShiftPressed = False
        Me.ControlPressed = False
        Me.SelectBox = New TRect
        Me.AddingCurve = False
        Me.AddCurveIndex = 0
        Me.Motifing = False
        Me.Pasting = False
        Me.DraggingBG = False
        Me.DraggingOrigin = False
        Me.DraggingGuideline = False
        ' The ruler origin starts at the top-left corner, (0, 0).
        Me.RulerOrigin = New Point(0, 0)
        Me.LassooList = New List(Of Point)
        Me.turning = False
        Me.CurveClick = New Point

        Me.PrintItems = New PrintItemsStruct
        Me.DragSize = 1
        ' -1 is below any valid list or array index.
        Me.SelPoint = -1
        Me.SelectedPoint = 2

        ' Like the motif dialogs, this dialog exists only after InitializeComponent, so its folder
        ' is set here.
        Me.OpenBitmapDialog.InitialDirectory = par.gPrefs.DefDir


    End Sub
#Region "Form Designer"
    ''' <summary>
    ''' When disposing is False, only the base class cleanup runs. The container's components are
    ''' left for finalization.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Timers and commands created with components are disposed through this container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocument))
        Me.CommandUndo = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCut = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCopy = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandPaste = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDelete = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSelectAll = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStatus = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandZoom = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandShowGrid = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandTinyDots = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStandardDots = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLargeDots = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandNoLines = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStandardLines = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandTambourLines = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandBasicGround = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandHoneycombGround = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRosegroundGround = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandFlandersGround = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandKatGround = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSnapToGrid = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGridDotColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGridLineColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGridHighlightColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGridBackgroundColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLayerColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLayer = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLayerLock = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLayerOn = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandUseLayerColours = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandExportPDF = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandExportEPS = New DevComponents.DotNetBar.Command(Me.components)
        Me.LastSaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CommandBoldGridFreq = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGuidelineColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandShowGuidelines = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolGroupSelect = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolFreehandSelect = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolSingleSelect = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolDot = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolGimp = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolCurvedGimp = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolTally = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolLeaf = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolRoseground = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolFan = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolShape = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolFilledShape = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolFreehandFill = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolSpider = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolText = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolArrowLine = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolBackgroundAdjustMode = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolSmoothCurve = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolTrailArtist = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolFreehandArtist = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDeselectAll = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDuplicate = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandChangeColour = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandEdit = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandChangeSize = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRedo = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToDots = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToDotDash = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToTrail = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToFootside = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandColoursAndWidths = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDeleteAllTwists = New DevComponents.DotNetBar.Command(Me.components)
        Me.Command1Twist = New DevComponents.DotNetBar.Command(Me.components)
        Me.Command2Twists = New DevComponents.DotNetBar.Command(Me.components)
        Me.Command3Twists = New DevComponents.DotNetBar.Command(Me.components)
        Me.Command4Twists = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDelTwists = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSelectAllLayer = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSelectAllType = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandShowRulers = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRulerCMorInch = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandArrowType = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToolPicture = New DevComponents.DotNetBar.Command(Me.components)
        Me.OpenBitmapDialog = New System.Windows.Forms.OpenFileDialog()
        Me.CommandFlip = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRotate = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandGroup = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandUngroup = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandRotateRoundPoint = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSavePreferences = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandClose = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandResetToDefault = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSetAngle = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToFront = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToBack = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandForward1Layer = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandBack1Layer = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandToCurrentLayer = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSelectDuplicates = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandBackgroundOn = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandBackgroundAngle = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLoadBackground = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandClearBackground = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStarPoints = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandStarDepth = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandCurveNodesVisible = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandLoadMotif = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDupX = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandDupY = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandSaveMotif = New DevComponents.DotNetBar.Command(Me.components)
        Me.saveMotifDialog = New System.Windows.Forms.SaveFileDialog()
        Me.screen = New LacePanel()
        Me.vRuler = New ucRuler()
        Me.hRuler = New ucRuler()
        Me.lblHPos = New System.Windows.Forms.Label()
        Me.openMotifBackupDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CommandExportJPG = New DevComponents.DotNetBar.Command(Me.components)
        Me.CommandExportPNG = New DevComponents.DotNetBar.Command(Me.components)
        Me.TimerAutobackup = New System.Windows.Forms.Timer(Me.components)
        Me.CommandShowGridOnTop = New DevComponents.DotNetBar.Command(Me.components)
        Me.hRuler.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommandUndo
        '
        Me.CommandUndo.Name = "CommandUndo"
        '
        'CommandCut
        '
        Me.CommandCut.Name = "CommandCut"
        '
        'CommandCopy
        '
        Me.CommandCopy.Name = "CommandCopy"
        '
        'CommandPaste
        '
        Me.CommandPaste.Name = "CommandPaste"
        '
        'CommandDelete
        '
        Me.CommandDelete.Name = "CommandDelete"
        '
        'CommandSelectAll
        '
        Me.CommandSelectAll.Name = "CommandSelectAll"
        '
        'CommandStatus
        '
        Me.CommandStatus.Name = "CommandStatus"
        '
        'CommandZoom
        '
        Me.CommandZoom.Name = "CommandZoom"
        '
        'CommandShowGrid
        '
        Me.CommandShowGrid.Name = "CommandShowGrid"
        '
        'CommandTinyDots
        '
        Me.CommandTinyDots.Name = "CommandTinyDots"
        '
        'CommandStandardDots
        '
        Me.CommandStandardDots.Name = "CommandStandardDots"
        '
        'CommandLargeDots
        '
        Me.CommandLargeDots.Name = "CommandLargeDots"
        '
        'CommandNoLines
        '
        Me.CommandNoLines.Name = "CommandNoLines"
        '
        'CommandStandardLines
        '
        Me.CommandStandardLines.Name = "CommandStandardLines"
        '
        'CommandTambourLines
        '
        Me.CommandTambourLines.Name = "CommandTambourLines"
        '
        'CommandBasicGround
        '
        Me.CommandBasicGround.Name = "CommandBasicGround"
        '
        'CommandHoneycombGround
        '
        Me.CommandHoneycombGround.Name = "CommandHoneycombGround"
        '
        'CommandRosegroundGround
        '
        Me.CommandRosegroundGround.Name = "CommandRosegroundGround"
        '
        'CommandFlandersGround
        '
        Me.CommandFlandersGround.Name = "CommandFlandersGround"
        '
        'CommandKatGround
        '
        Me.CommandKatGround.Name = "CommandKatGround"
        '
        'CommandSnapToGrid
        '
        Me.CommandSnapToGrid.Name = "CommandSnapToGrid"
        '
        'CommandGridDotColour
        '
        Me.CommandGridDotColour.Name = "CommandGridDotColour"
        '
        'CommandGridLineColour
        '
        Me.CommandGridLineColour.Name = "CommandGridLineColour"
        '
        'CommandGridHighlightColour
        '
        Me.CommandGridHighlightColour.Name = "CommandGridHighlightColour"
        '
        'CommandGridBackgroundColour
        '
        Me.CommandGridBackgroundColour.Name = "CommandGridBackgroundColour"
        '
        'CommandLayerColour
        '
        Me.CommandLayerColour.Name = "CommandLayerColour"
        '
        'CommandLayer
        '
        Me.CommandLayer.Name = "CommandLayer"
        '
        'CommandLayerLock
        '
        Me.CommandLayerLock.Name = "CommandLayerLock"
        '
        'CommandLayerOn
        '
        Me.CommandLayerOn.Name = "CommandLayerOn"
        '
        'CommandUseLayerColours
        '
        Me.CommandUseLayerColours.Name = "CommandUseLayerColours"
        '
        'CommandExportPDF
        '
        Me.CommandExportPDF.Name = "CommandExportPDF"
        '
        'CommandExportEPS
        '
        Me.CommandExportEPS.Name = "CommandExportEPS"
        '
        'LastSaveTimer
        '
        Me.LastSaveTimer.Enabled = True
        '
        'CommandBoldGridFreq
        '
        Me.CommandBoldGridFreq.Name = "CommandBoldGridFreq"
        '
        'CommandGuidelineColour
        '
        Me.CommandGuidelineColour.Name = "CommandGuidelineColour"
        '
        'CommandShowGuidelines
        '
        Me.CommandShowGuidelines.Name = "CommandShowGuidelines"
        '
        'CommandToolGroupSelect
        '
        Me.CommandToolGroupSelect.Name = "CommandToolGroupSelect"
        '
        'CommandToolFreehandSelect
        '
        Me.CommandToolFreehandSelect.Name = "CommandToolFreehandSelect"
        '
        'CommandToolSingleSelect
        '
        Me.CommandToolSingleSelect.Name = "CommandToolSingleSelect"
        '
        'CommandToolDot
        '
        Me.CommandToolDot.Name = "CommandToolDot"
        '
        'CommandToolGimp
        '
        Me.CommandToolGimp.Name = "CommandToolGimp"
        '
        'CommandToolCurvedGimp
        '
        Me.CommandToolCurvedGimp.Name = "CommandToolCurvedGimp"
        '
        'CommandToolTally
        '
        Me.CommandToolTally.Name = "CommandToolTally"
        '
        'CommandToolLeaf
        '
        Me.CommandToolLeaf.Name = "CommandToolLeaf"
        '
        'CommandToolRoseground
        '
        Me.CommandToolRoseground.Name = "CommandToolRoseground"
        '
        'CommandToolFan
        '
        Me.CommandToolFan.Name = "CommandToolFan"
        '
        'CommandToolShape
        '
        Me.CommandToolShape.Name = "CommandToolShape"
        '
        'CommandToolFilledShape
        '
        Me.CommandToolFilledShape.Name = "CommandToolFilledShape"
        '
        'CommandToolFreehandFill
        '
        Me.CommandToolFreehandFill.Name = "CommandToolFreehandFill"
        '
        'CommandToolSpider
        '
        Me.CommandToolSpider.Name = "CommandToolSpider"
        '
        'CommandToolText
        '
        Me.CommandToolText.Name = "CommandToolText"
        '
        'CommandToolArrowLine
        '
        Me.CommandToolArrowLine.Name = "CommandToolArrowLine"
        '
        'CommandToolBackgroundAdjustMode
        '
        Me.CommandToolBackgroundAdjustMode.Name = "CommandToolBackgroundAdjustMode"
        '
        'CommandToolSmoothCurve
        '
        Me.CommandToolSmoothCurve.Name = "CommandToolSmoothCurve"
        '
        'CommandToolTrailArtist
        '
        Me.CommandToolTrailArtist.Name = "CommandToolTrailArtist"
        '
        'CommandToolFreehandArtist
        '
        Me.CommandToolFreehandArtist.Name = "CommandToolFreehandArtist"
        '
        'CommandDeselectAll
        '
        Me.CommandDeselectAll.Name = "CommandDeselectAll"
        '
        'CommandDuplicate
        '
        Me.CommandDuplicate.Name = "CommandDuplicate"
        '
        'CommandChangeColour
        '
        Me.CommandChangeColour.Name = "CommandChangeColour"
        '
        'CommandEdit
        '
        Me.CommandEdit.Name = "CommandEdit"
        '
        'CommandChangeSize
        '
        Me.CommandChangeSize.Name = "CommandChangeSize"
        '
        'CommandRedo
        '
        Me.CommandRedo.Name = "CommandRedo"
        '
        'CommandToDots
        '
        Me.CommandToDots.Name = "CommandToDots"
        '
        'CommandToDotDash
        '
        Me.CommandToDotDash.Name = "CommandToDotDash"
        '
        'CommandToTrail
        '
        Me.CommandToTrail.Name = "CommandToTrail"
        '
        'CommandToFootside
        '
        Me.CommandToFootside.Name = "CommandToFootside"
        '
        'CommandColoursAndWidths
        '
        Me.CommandColoursAndWidths.Name = "CommandColoursAndWidths"
        '
        'CommandDeleteAllTwists
        '
        Me.CommandDeleteAllTwists.Name = "CommandDeleteAllTwists"
        '
        'Command1Twist
        '
        Me.Command1Twist.Name = "Command1Twist"
        '
        'Command2Twists
        '
        Me.Command2Twists.Name = "Command2Twists"
        '
        'Command3Twists
        '
        Me.Command3Twists.Name = "Command3Twists"
        '
        'Command4Twists
        '
        Me.Command4Twists.Name = "Command4Twists"
        '
        'CommandDelTwists
        '
        Me.CommandDelTwists.Name = "CommandDelTwists"
        '
        'CommandSelectAllLayer
        '
        Me.CommandSelectAllLayer.Name = "CommandSelectAllLayer"
        '
        'CommandSelectAllType
        '
        Me.CommandSelectAllType.Name = "CommandSelectAllType"
        '
        'CommandShowRulers
        '
        Me.CommandShowRulers.Name = "CommandShowRulers"
        '
        'CommandRulerCMorInch
        '
        Me.CommandRulerCMorInch.Name = "CommandRulerCMorInch"
        '
        'CommandArrowType
        '
        Me.CommandArrowType.Name = "CommandArrowType"
        '
        'CommandToolPicture
        '
        Me.CommandToolPicture.Name = "CommandToolPicture"
        '
        'OpenBitmapDialog
        '
        Me.OpenBitmapDialog.DefaultExt = "*.jpg"
        resources.ApplyResources(Me.OpenBitmapDialog, "OpenBitmapDialog")
        '
        'CommandFlip
        '
        Me.CommandFlip.Name = "CommandFlip"
        '
        'CommandRotate
        '
        Me.CommandRotate.Name = "CommandRotate"
        '
        'CommandGroup
        '
        Me.CommandGroup.Name = "CommandGroup"
        '
        'CommandUngroup
        '
        Me.CommandUngroup.Name = "CommandUngroup"
        '
        'CommandRotateRoundPoint
        '
        Me.CommandRotateRoundPoint.Name = "CommandRotateRoundPoint"
        '
        'CommandSavePreferences
        '
        Me.CommandSavePreferences.Name = "CommandSavePreferences"
        '
        'CommandClose
        '
        Me.CommandClose.Name = "CommandClose"
        '
        'CommandResetToDefault
        '
        Me.CommandResetToDefault.Name = "CommandResetToDefault"
        '
        'CommandSetAngle
        '
        Me.CommandSetAngle.Name = "CommandSetAngle"
        '
        'CommandToFront
        '
        Me.CommandToFront.Name = "CommandToFront"
        '
        'CommandToBack
        '
        Me.CommandToBack.Name = "CommandToBack"
        '
        'CommandForward1Layer
        '
        Me.CommandForward1Layer.Name = "CommandForward1Layer"
        '
        'CommandBack1Layer
        '
        Me.CommandBack1Layer.Name = "CommandBack1Layer"
        '
        'CommandToCurrentLayer
        '
        Me.CommandToCurrentLayer.Name = "CommandToCurrentLayer"
        '
        'CommandSelectDuplicates
        '
        Me.CommandSelectDuplicates.Name = "CommandSelectDuplicates"
        '
        'CommandBackgroundOn
        '
        Me.CommandBackgroundOn.Name = "CommandBackgroundOn"
        '
        'CommandBackgroundAngle
        '
        Me.CommandBackgroundAngle.Name = "CommandBackgroundAngle"
        '
        'CommandLoadBackground
        '
        Me.CommandLoadBackground.Name = "CommandLoadBackground"
        '
        'CommandClearBackground
        '
        Me.CommandClearBackground.Name = "CommandClearBackground"
        '
        'CommandStarPoints
        '
        Me.CommandStarPoints.Name = "CommandStarPoints"
        '
        'CommandStarDepth
        '
        Me.CommandStarDepth.Name = "CommandStarDepth"
        '
        'CommandCurveNodesVisible
        '
        Me.CommandCurveNodesVisible.Name = "CommandCurveNodesVisible"
        '
        'CommandLoadMotif
        '
        Me.CommandLoadMotif.Name = "CommandLoadMotif"
        '
        'CommandDupX
        '
        Me.CommandDupX.Name = "CommandDupX"
        '
        'CommandDupY
        '
        Me.CommandDupY.Name = "CommandDupY"
        '
        'CommandSaveMotif
        '
        Me.CommandSaveMotif.Name = "CommandSaveMotif"
        '
        'saveMotifDialog
        '
        Me.saveMotifDialog.DefaultExt = "*.lmb"
        Me.saveMotifDialog.FileName = "lace_8_motifs"
        resources.ApplyResources(Me.saveMotifDialog, "saveMotifDialog")
        Me.saveMotifDialog.FilterIndex = 2
        '
        'screen
        '
        resources.ApplyResources(Me.screen, "screen")
        Me.screen.Name = "screen"
        '
        'vRuler
        '
        Me.vRuler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.vRuler, "vRuler")
        Me.vRuler.Name = "vRuler"
        Me.vRuler.Orientation = 1
        '
        'hRuler
        '
        Me.hRuler.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hRuler.Controls.Add(Me.lblHPos)
        resources.ApplyResources(Me.hRuler, "hRuler")
        Me.hRuler.Name = "hRuler"
        Me.hRuler.Orientation = 0
        '
        'lblHPos
        '
        resources.ApplyResources(Me.lblHPos, "lblHPos")
        Me.lblHPos.Name = "lblHPos"
        '
        'openMotifBackupDialog1
        '
        Me.openMotifBackupDialog1.DefaultExt = "*.lmb"
        resources.ApplyResources(Me.openMotifBackupDialog1, "openMotifBackupDialog1")
        '
        'CommandExportJPG
        '
        Me.CommandExportJPG.Name = "CommandExportJPG"
        '
        'CommandExportPNG
        '
        Me.CommandExportPNG.Name = "CommandExportPNG"
        '
        'TimerAutobackup
        '
        Me.TimerAutobackup.Interval = 600000
        Me.TimerAutobackup.Tag = "Default 10 Mins"
        '
        'CommandShowGridOnTop
        '
        Me.CommandShowGridOnTop.Name = "CommandShowGridOnTop"
        '
        'frmDocument
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.Controls.Add(Me.screen)
        Me.Controls.Add(Me.vRuler)
        Me.Controls.Add(Me.hRuler)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Name = "frmDocument"
        Me.ShowIcon = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.hRuler.ResumeLayout(False)
        Me.hRuler.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

#End Region

#Region " Textbox Copy/Cut/Paste Code "
    ''' <summary>
    ''' Ignores sender and e. It refreshes command states whenever a selection changes.
    ''' </summary>
    Private Sub TextSelectionChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs)

        UpdateSelectionCommandsState()

    End Sub
#Region "Update Copy/Paste Enable"
    ' Update cut, copy, paste buttons enable state depending on
    '  selection/clipboard contents.
    Public Sub UpdateSelectionCommandsState()
        ' Enable the cut, copy, and paste commands only when they
        '  are valid based on the current state.

        UpdateStatusBar()
        ' Undo and Redo follow the flags kept by the editing code, so those flags must be updated
        ' before this method is called.
        Me.CommandUndo.Enabled = Me.UndoPossible
        Me.CommandRedo.Enabled = Me.RedoPossible
        ' Cut, copy, delete and duplicate all need at least one selected item.
        Me.CommandCut.Enabled = Me.NumSelected > 0
        Me.CommandCopy.Enabled = Me.NumSelected > 0
        Me.CommandDelete.Enabled = Me.NumSelected > 0
        Me.CommandDuplicate.Enabled = Me.NumSelected > 0
        ' If the parent is not frmMain, Paste keeps whatever enabled state it already had.
        Dim fr As frmMain = TryCast(Me.ParentForm, frmMain)
        ' ParentForm is Nothing for a form that has no container, so TryCast also yields Nothing
        ' and Paste is left unchanged.
        If Not fr Is Nothing Then
            Me.CommandPaste.Enabled = fr.pastepossible
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Menu items are enabled first. The status bar and toolbar are then refreshed so they show
    ''' this document's state and not that of the window active before it.
    ''' </summary>
    Public Sub FormActivated()
        ' Whenever this form is activated, enable the necessary 
        '  items on the  document menu.
        ' Enable the Document toolbar buttons.
        EnableDocMenuItems()
        UpdateStatusBar()
        SetupToolbarItems()


    End Sub
#End Region


End Class
