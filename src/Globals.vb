''' <summary>
''' Holds program-wide shared state: debug and variant flags, a point count, a grid settings
''' structure, the settings folder path, a font name list, and two string lookup tables for print
''' grid sizes and threads. Because members of a VB Module are shared and reachable without
''' qualification, any code in the project can read or overwrite them, and a change is seen
''' everywhere at once. Both tables keep numbers as text, so callers must parse them before use, and
''' the "Select" and "User Specified" thread rows have an empty number column, which will not parse
''' as a number.
''' </summary>
Module Globals
    ''' <summary>
    ''' False by default; as a public mutable field, any code can switch it on at run time.
    ''' </summary>
    Public DebugMode As Boolean = False
    ''' <summary>
    ''' A plain mutable field rather than a Const, so the starting value of 100 can be changed at
    ''' run time by any code that uses it.
    ''' </summary>
    Public NUMPOINTS As Integer = 100
    ''' <summary>
    ''' True by default and writable from anywhere, so code that checks it should not assume it
    ''' stays fixed.
    ''' </summary>
    Public g_IsEvelynsVersion As Boolean = True

    ''' <summary>
    ''' Colours are stored as UInteger rather than Color, and on/off settings as UShort, so callers
    ''' must convert them.
    ''' </summary>
    Structure GridParams
        ''' <summary>
        ''' GridParams is a Structure, so assigning one to another variable or passing it ByVal
        ''' copies every field, and changing the copy leaves the original unchanged. Type is a bare
        ''' numeric code whose allowed values are decided by the code that reads it.
        ''' </summary>
        Public Type As UShort
        Public DotColor As UInteger
        Public LineColor As UInteger
        Public HightlightColor As UInteger
        Public BackgroundColor As UInteger
        Public Show As UShort
        Public Lines As UShort
        Public Ground As UShort
        ''' <summary>
        ''' PRatio and Angle are the only Single fields, and they can hold fractional values.
        ''' </summary>
        Public PRatio As Single
        Public DotsLarge As UShort
        Public Snap As UShort
        ''' <summary>
        ''' QtrPolar is the one Boolean on/off setting, so it is tested directly, while Show, Lines,
        ''' Ground, DotsLarge and Snap are UShort and must be compared with a number.
        ''' </summary>
        Public QtrPolar As Boolean
        Public Angle As Single
        Public GuidelineColor As UInteger
        ''' <summary>
        ''' DrawAngle is a UInteger, unlike Angle, so it holds only non-negative whole numbers.
        ''' </summary>
        Public DrawAngle As UInteger
    End Structure
    ''' <summary>
    ''' Ends with a backslash so a file name can be appended directly without adding a separator.
    ''' </summary>
    Public AppSettingsFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\CyreTixLtd\Lace8Demo\"
    ''' <summary>
    ''' Declared without a value, so it stays Nothing until some code assigns a list, and calling
    ''' Add or reading Count before that throws a NullReferenceException.
    ''' </summary>
    Public g_FontNames As List(Of String)
    ''' <summary>
    ''' Columns are label, size number, unit flag (0 for mm, 1 for inch rows), and 1 for Straight or
    ''' 0 for Diagonal. Inch rows hold the divisor, so "20" with unit 1 is the 1/20 inch grid and
    ''' "2" with unit 0 is 2mm.
    ''' </summary>
    Public printsizes(,) As String = {{"1mm (Straight)", "1", "0", "1"}, {"1mm (Diagonal)", "1", "0", "0"}, {"2mm (Straight)", "2", "0", "1"}, {"2mm (Diagonal)", "2", "0", "0"}, {"5mm (Diagonal)", "5", "0", "0"},
                                    {"1/20 inch (Straight)", "20", "1", "1"}, {"1/20 inch (Diagonal)", "20", "1", "0"},
                                    {"1/16 inch (Straight)", "16", "1", "1"},
                                    {"1/12 inch (Straight)", "12", "1", "1"}, {"1/12 inch (Diagonal)", "12", "1", "0"},
                                    {"1/10 inch (Straight)", "10", "1", "1"}, {"1/10 inch (Diagonal)", "10", "1", "0"},
                                    {"1/8 inch (Straight)", "8", "1", "1"}, {"1/8 inch (Diagonal)", "8", "1", "0"},
                                    {"User Defined", "-1", "-1", "-1"}}
    ''' <summary>
    ''' Columns are thread name and a number held as text.
    ''' </summary>
    Public threads(,) As String = {{"Select", ""}, {"User Specified", ""},
                                     {"Bockens Linen 35/3", "18"}, {"Bockens Linen 40/3", "20"}, {"Bockens Linen 50/3", "21"}, {"Bockens Linen 60/3", "23"},
                                      {"Bockens Linen 35/2", "20"}, {"Bockens Linen 40/2", "23"}, {"Bockens Linen 50/2", "24"}, {"Bockens Linen 60/2", "26"},
                                     {"Bockens Linen 80/2", "28"}, {"Bockens Linen 90/2", "29"}, {"Bockens Linen 100/2", "30"}, {"Bockens Linen 120/2", "34"},
                                     {"Brok Cotton 36/2", "32"}, {"Brok Cotton 60/2", "36"}, {"Brok Cotton 80/2", "42"}, {"Brok Cotton 100/2", "56"},
                                     {"Brok Cotton 120/2", "60"}, {"Brok Cotton 140/2", "64"},
                                     {"DMC Broder Machine 30", "32"}, {"DMC Broder Machine 50", "42"},
                                     {"DMC Cordonnet Special 60", "24"}, {"DMC Cordonnet Special 80", "30"}, {"DMC Cordonnet Special 100", "32"},
                                     {"DMC Special Dentelles 80", "30"},
                                     {"Egyptian Cotton 36/2", "31"}, {"Egyptian Cotton 50/2", "36"}, {"Egyptian Cotton 60/2", "39"}, {"Egyptian Cotton 80/2", "50"},
                                     {"Egyptian Cotton 100/2", "56"}, {"Egyptian Cotton 120/2", "58"}, {"Egyptian Cotton 140/2", "62"},
                                     {"Filato per Tombolo di Cantu 30", "21"}, {"Filato per Tombolo di Cantu 40", "32"},
                                     {"Gutterman Quilting", "28"},
                                     {"Fresia Linen 60/3", "19"}, {"Fresia Linen 80/3", "26"},
                                     {"Fresia Linen 30/2", "19"}, {"Fresia Linen 40/2", "20"}, {"Fresia Linen 50/2", "22"},
                                     {"Fresia Linen 60/2", "25"}, {"Fresia Linen 70/2", "27"}, {"Fresia Linen 80/2", "29"},
                                     {"Fresia Linen 100/2", "32"}, {"Fresia Linen 120/2", "34"}, {"Fresia Linen 140/2", "36"},
                                     {"Madiera Tanne/Cotona 30", "29"}, {"Madiera Tanne/Cotona 50", "39"}, {"Madiera Tanne/Cotona 80", "50"},
                                     {"Moravian Linen 40/2", "22"}, {"Moravian Linen 50/4", "16"},
                                     {"Pipers Spun silk 80/3", "27"}, {"Pipers Spun silk 100/3", "32"}, {"Pipers Spun silk 130/3", "34"},
                                     {"Pipers Spun silk 140/2", "38"}, {"Pipers Spun silk 210/2", "46"},
                                     {"Presencia Finca 20", "19"}, {"Presencia Finca 30", "27"}, {"Presencia Finca 40", "29"}, {"Presencia Finca 50", "34"},
                                     {"Presencia Finca 60", "38"}, {"Presencia Finca 80", "43"}, {"Presencia Finca 100", "54"},
                                     {"Special Dentelles 80", "30"}}

End Module
