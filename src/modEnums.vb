Public Module modEnums

    ''' <summary>
    ''' Backed by Byte, so values must stay within 0 to 255. Numbering starts at 1, so an unset
    ''' variable of this type holds 0, which names no member.
    ''' </summary>
    Public Enum GridType As Byte
        Straight = 1
        Angled = 2
        User = 3
        Polar = 4
        ' Legacy (.lc5 to .lc7) grid codes. Loading remaps them (see OpenFile), and the grid
        ' geometry in snap treats the three grounds as angled grids at 56, 60 and 72 degrees and
        ' Centre_Square as polar.
        Ground_Square = 5
        Ground_Triangle = 6
        Ground_Hexagon = 7
        Centre_Square = 8
    End Enum

    Public Enum GridGround As Byte
        Basic = 1
        Roseground = 2
        Honeycomb = 3
        Flanders = 4
        Kat = 5
    End Enum

    Public Enum GridDotSize As Byte
        Tiny = 1
        Standard = 2
        Large = 3
    End Enum

    Public Enum GridLineType As Byte
        ''' <summary>
        ''' None is 0, so an unset GridLineType reads as None.
        ''' </summary>
        None = 0
        Normal = 1
        Tambour = 2
    End Enum


    ''' <summary>
    ''' Each value equals the ToolType value of the same name. Tool numbers with no item here (11,
    ''' 13, 15, 18, 19) are tool-only; 10 (the fill tool) is LACEITEM_STAR, which is stored as a
    ''' shape. The aliases CURVE (= FAN) and W_THICK_LINE (= ARROW) are XmlIgnore'd so that the
    ''' XML keeps one name per value.
    ''' </summary>
    Public Enum LaceItemType As Byte
        ' Legacy undefined type; OpenFile loads it as a dot.
        LACEITEM_UNDEFINED = 0
        LACEITEM_DOT = 1
        LACEITEM_GIMP = 2
        LACEITEM_CURVEDGIMP = 3
        LACEITEM_TALLY = 4
        LACEITEM_LEAF = 5
        LACEITEM_ROSEGROUND = 6
        LACEITEM_FAN = 7
        LACEITEM_SHAPE = 8
        LACEITEM_TEXT = 9
        LACEITEM_SUPERCURVE = 12
        LACEITEM_LASSOO = 16
        LACEITEM_ARROW = 17
        LACEITEM_PICTURE = 20
        LACEITEM_STAR = 10
        ' Upper bound of the item types the duplicate search compares (DOT to FAN).
        <System.Xml.Serialization.XmlIgnore()> LACEITEM_CURVE = 7
        ' DrawItem holds the arrow drawing under this name.
        <System.Xml.Serialization.XmlIgnore()> LACEITEM_W_THICK_LINE = 17
        ' Types DrawItem names but draws nothing for (LACEITEM_GRID draws a dashed line).
        LACEITEM_EMBLEM = 21
        LACEITEM_WIREFRAME = 22
        LACEITEM_LETTER = 23
        LACEITEM_NUMBER = 24
        LACEITEM_GRID = 25
        LACEITEM_LOOP = 26
        LACEITEM_P_THICK_LINE = 27
        LACEITEM_HOR_LINE = 28
        LACEITEM_VERT_LINE = 29
        ' End-of-items record type of legacy .lc5 to .lc7 designs (Read returns False for it).
        LACEITEM_FREEHAND = 14
        ' End-of-items record type of legacy .lcm motif files.
        ControlObject = 255
    End Enum

    Public Enum UndoType As Byte
        UNDO_ADD = 1    'add an item
        UNDO_DELETE = 2 'remove an item
        UNDO_CHANGE = 3 'update an item
    End Enum

    Public Enum ToolType As Byte
        TOOL_POINTER = 0
        TOOL_DOTS = 1
        TOOL_GIMP = 2
        TOOL_CURVEDGIMP = 3
        TOOL_TALLY = 4
        TOOL_LEAF = 5
        TOOL_ROSEGROUND = 6
        TOOL_FAN = 7
        TOOL_SHAPE = 8
        TOOL_TEXT = 9
        TOOL_FILL = 10
        TOOL_SELECT = 11
        TOOL_SUPERCURVE = 12
        TOOL_TRAILARTIST = 13
        TOOL_FREEHANDARTIST = 14
        TOOL_SPIDER = 15
        TOOL_LASSOO = 16
        TOOL_ARROW = 17
        TOOL_BGADJUST = 18
        TOOL_FREEFILL = 19
        TOOL_PICTURE = 20
        ' Supercurve nodes are edited with the pointer tool.
        TOOL_EDIT = 0
    End Enum

    ''' <summary>
    ''' Text groups held in clsLaceItem.TextType: 0 is design text (annotation); higher values
    ''' (1 = watermark) take the second font record of a version 7 file.
    ''' </summary>
    Public Enum ElementGroup As Byte
        TEXTGROUP_DESIGN = 0
    End Enum

    Public Enum ArrowType As Byte
        SIMPLE_ARROW = 0
        SIMPLE_SMALL_ARROW = 1
        TRIANGLE_ARROW = 2
        TRIANGLE_SMALL_ARROW = 3
        RXP_ARROW = 4
    End Enum

    ''' <summary>
    ''' Shape values run 90 to 97 with no gaps, not from 0 like the other lists.
    ''' </summary>
    Public Enum ShapeType As Byte
        SHAPE_CIRCLE = 90
        SHAPE_SQUARE = 91
        SHAPE_ROTSQUARE = 92
        SHAPE_DIAMOND = 93
        SHAPE_TRIANGLE = 94
        SHAPE_PENTAGON = 95
        SHAPE_HEXAGON = 96
        SHAPE_STAR = 97
    End Enum

    Public Enum RulerGridType As Byte
        Straight_1mm = 0
        Diagonal_1mm = 1
        Straight__2mm = 2
        Diagonal_2mm = 3
        Diagonal_5mm = 4
        Straight_20th_inch = 5
        Diagonal_20th_inch = 6
        Straight_16th_inch = 7
        Straight_12th_inch = 8
        Diagonal_12_inch = 9
        Straight_10th_inch = 10
        Diagonal_10th_inch = 11
        Straight_8th_inch = 12
        Diagonal_8th_inch = 13
        User_Defined = 14
    End Enum

    Public Enum RulerScale As Byte
        ''' <summary>
        ''' CM is 0, so an unset scale reads as centimetres.
        ''' </summary>
        CM = 0
        INCH = 1
    End Enum


End Module
