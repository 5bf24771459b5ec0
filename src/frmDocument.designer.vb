Partial Class frmDocument
    Inherits DevComponents.DotNetBar.Office2007Form

    Public WithEvents CommandLargeDots As DevComponents.DotNetBar.Command
    Public WithEvents CommandNoLines As DevComponents.DotNetBar.Command
    Public WithEvents CommandStandardLines As DevComponents.DotNetBar.Command
    Public WithEvents CommandTambourLines As DevComponents.DotNetBar.Command
    Public WithEvents CommandBasicGround As DevComponents.DotNetBar.Command
    Public WithEvents CommandHoneycombGround As DevComponents.DotNetBar.Command
    Public WithEvents CommandRosegroundGround As DevComponents.DotNetBar.Command
    Public WithEvents CommandFlandersGround As DevComponents.DotNetBar.Command
    Public WithEvents CommandKatGround As DevComponents.DotNetBar.Command
    Public WithEvents CommandSnapToGrid As DevComponents.DotNetBar.Command
    Public WithEvents CommandGridDotColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandGridLineColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandGridHighlightColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandGridBackgroundColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandLayerColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandUseLayerColours As DevComponents.DotNetBar.Command
    Public WithEvents CommandLayer As DevComponents.DotNetBar.Command
    Public WithEvents CommandLayerLock As DevComponents.DotNetBar.Command
    Public WithEvents CommandLayerOn As DevComponents.DotNetBar.Command
    Public WithEvents CommandExportPDF As DevComponents.DotNetBar.Command
    Public WithEvents CommandExportEPS As DevComponents.DotNetBar.Command
    Public WithEvents CommandBoldGridFreq As DevComponents.DotNetBar.Command
    Public WithEvents CommandGuidelineColour As DevComponents.DotNetBar.Command
    Public WithEvents CommandShowGuidelines As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolGroupSelect As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolFreehandSelect As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolSingleSelect As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolDot As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolGimp As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolCurvedGimp As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolTally As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolLeaf As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolRoseground As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolFan As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolShape As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolFilledShape As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolFreehandFill As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolSpider As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolText As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolArrowLine As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolBackgroundAdjustMode As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolSmoothCurve As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolTrailArtist As DevComponents.DotNetBar.Command
    Public WithEvents CommandToolFreehandArtist As DevComponents.DotNetBar.Command
End Class
