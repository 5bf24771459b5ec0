' Stores application-wide preferences in Prefs.xml and ruler preferences in rulers.xml, both in
' AppSettingsFolder and both read and written by XmlSerializer. Defaults come from field
' initializers and the clsGlobalPrefs constructor; because XmlSerializer builds the object through
' that constructor before filling it, any field absent from an older file keeps its default. Each
' LoadDefault returns a default object, never Nothing, when the folder or file is missing, empty
' or unreadable, while each SaveDefault creates the folder if needed, overwrites the whole file
' and reports success as a Boolean.
Imports System.IO
Imports System.Xml.Serialization

' Extremely important: Anything added must also be coded into frmSettings to load/save
' Default values as set below
Public Class clsGlobalPrefs
    Public DupXOff As Short
    Public DupYOff As Short
    Public PolarDupAngle As Double
    Public PolarDupRadial As Integer
    Public CurveSteps As Integer
    Public AutoSaveMins As Integer
    Public PasteMotifsToOriginalLayer As Boolean
    Public StarPoints As Integer
    Public StarDepth As Integer
    Public UseOldCurveDrawMethod As Boolean
    Public PrintAtTop As Boolean
    Public PrXOff As Short
    Public PrYOff As Short
    Public PrintGridSize As Boolean
    Public BWLeafColWhite As Boolean
    Public DefDir As String
    Public PrintDotSize As Integer
    Public PrintOverlaps As Boolean
    Public PrintThreadSize As Boolean
    Public PrintGridAngle As Boolean
    Public TwistLength As Integer
    Public TwistSpacing As Integer
    Public TwistWidth As Integer
    Public CheckUpdatesAutomatically As Boolean
    Public TrailArtistSpace As Integer
    ''' <summary>
    ''' PDFPaperSize and ShowCurveNodes take their defaults from initializers rather than the
    ''' constructor; on loading the effect is the same.
    ''' </summary>
    Public PDFPaperSize As String = "A4"
    Public ShowCurveNodes As Boolean = False
    ''' <summary>
    ''' The folder on the update server that holds version.txt, whatsnew.txt and lace8update.dat;
    ''' it ends with a slash. It is not on the settings form: it is changed in Prefs.xml only.
    ''' </summary>
    Public UpdateServer As String = "https://updates.example/lace8/updates/"

    ''' <summary>
    ''' Runs on every construction, including each load from Prefs.xml, so it also creates a
    ''' Lace8Designs folder under the user's documents folder whenever that folder is missing.
    ''' </summary>
    Sub New()
        TrailArtistSpace = 20
        CurveSteps = 200
        DupXOff = 1
        DupYOff = 1
        StarDepth = 50
        StarPoints = 10
        PasteMotifsToOriginalLayer = True
        PolarDupAngle = 30
        PolarDupRadial = 0
        AutoSaveMins = 10
        UseOldCurveDrawMethod = False
        PrintDotSize = 1
        BWLeafColWhite = False
        PrXOff = 0
        PrYOff = 0
        PrintGridSize = False
        PrintThreadSize = False
        PrintAtTop = True
        TwistLength = 100
        TwistSpacing = 100
        TwistWidth = 1
        PrintGridAngle = False
        CheckUpdatesAutomatically = True
        Dim Mydocs As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
        If Not Directory.Exists(Mydocs & "\Lace8Designs") Then
            Directory.CreateDirectory(Mydocs & "\Lace8Designs")
        End If
        ' DefDir falls back to the desktop only when the designs folder still does not exist after
        ' the create step.
        If Directory.Exists(Mydocs & "\Lace8Designs") Then
            DefDir = Mydocs & "\Lace8Designs"
        Else
            DefDir = (System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop))
        End If

    End Sub

    Public Shared Function LoadDefault() As clsGlobalPrefs
        If Directory.Exists(AppSettingsFolder) Then
            Dim FName As String = AppSettingsFolder & "Prefs.xml"
            Try
                ' Unlike the motif library, a missing prefs file is not created here; defaults are
                ' returned and the file appears only after SaveDefault.
                If File.Exists(FName) Then
                    Dim fi = New FileInfo(FName)
                    ' A zero-length file skips reading and reaches the defaults at the end of the
                    ' function.
                    If fi.Length > 0 Then
                        Dim x = New XmlSerializer(GetType(clsGlobalPrefs))
                        Using sr = New StreamReader(FName)
                            Dim l = CType(x.Deserialize(sr), clsGlobalPrefs)
                            Return l
                        End Using
                    End If
                Else
                    Return New clsGlobalPrefs
                End If
            Catch ex As Exception
                ' The message is shown to the user, and the unreadable file stays in place until
                ' the next save overwrites it.
                MsgBox("Error loading prefs file: " & ex.Message)
                Return New clsGlobalPrefs
            End Try
        End If
        Return New clsGlobalPrefs
    End Function

    Public Function SaveDefault() As Boolean
        If Not Directory.Exists(AppSettingsFolder) Then
            Directory.CreateDirectory(AppSettingsFolder)
        End If
        Dim FName As String = AppSettingsFolder & "Prefs.xml"
        Try
            ' The StreamWriter replaces any existing Prefs.xml rather than appending to it.
            Dim sw = New StreamWriter(FName)
            Dim x = New XmlSerializer(GetType(clsGlobalPrefs))
            x.Serialize(sw, Me)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox("Error saving preferences file:" & ex.Message)
            Return False
        End Try
    End Function

End Class

<Serializable()>
Public Class clsRulerPrefs
    Public RulerCMorInch As modEnums.RulerScale = modEnums.RulerScale.CM
    Public RulerGrid As modEnums.RulerGridType = modEnums.RulerGridType.Straight_1mm
    Public UGridInch As Boolean = False
    Public UGridVal As Single = 1
    Public UGridStraight As Boolean = False
    Public RulersVisible As Boolean = True

    ''' <summary>
    ''' Copies all six fields into this instance, so code holding a reference to it sees the new
    ''' values without the reference being replaced.
    ''' </summary>
    Public Sub Copy(prefs As clsRulerPrefs)
        RulerCMorInch = prefs.RulerCMorInch
        RulerGrid = prefs.RulerGrid
        UGridInch = prefs.UGridInch
        UGridVal = prefs.UGridVal
        UGridStraight = prefs.UGridStraight
        RulersVisible = prefs.RulersVisible
    End Sub

    Public Function SaveDefault() As Boolean
        If Not Directory.Exists(AppSettingsFolder) Then
            Directory.CreateDirectory(AppSettingsFolder)
        End If
        Dim FName As String = AppSettingsFolder & "rulers.xml"
        Try
            Dim sw = New StreamWriter(FName)
            Dim x = New XmlSerializer(GetType(clsRulerPrefs))
            x.Serialize(sw, Me)
            sw.Close()
            Return True
        Catch ex As Exception
            MsgBox("Error saving ruler preferences file: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Read errors here give defaults without any message, unlike the other preference loaders.
    ''' </summary>
    Public Shared Function LoadDefault() As clsRulerPrefs
        If Directory.Exists(AppSettingsFolder) Then
            Dim FName As String = AppSettingsFolder & "rulers.xml"
            Try
                If File.Exists(FName) Then
                    Dim fi = New FileInfo(FName)
                    If fi.Length > 0 Then
                        Dim x = New XmlSerializer(GetType(clsRulerPrefs))
                        Using sr = New StreamReader(FName)
                            Dim l = CType(x.Deserialize(sr), clsRulerPrefs)
                            Return l
                        End Using
                    End If
                Else
                    Return New clsRulerPrefs
                End If
            Catch ex As Exception
                Return New clsRulerPrefs
            End Try
        Else
            Return New clsRulerPrefs
        End If
        ' Reached only when rulers.xml exists but is empty.
        Return New clsRulerPrefs
    End Function


End Class
