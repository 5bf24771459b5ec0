Imports System.IO


Namespace My
' The following events are available for MyApplication:
' Startup: Raised when the application starts, before the startup form is created.
' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
' UnhandledException: Raised if the application encounters an unhandled exception.
' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
Partial Friend Class MyApplication
    Dim doNotExit As Boolean = True

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Sub New()
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' Required for later launches to reach OnStartupNextInstance.
        Me.IsSingleInstance = True
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = True
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
    End Sub

    <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = Global.Forms.My.MyProject.Forms.frmMain
    End Sub


    Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        'Add event handler to resolve assemblies stored as resources
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssemblies
    End Sub
    ''' <summary>
    ''' Called only after normal probing fails to find an assembly. Any name other than the two
    ''' embedded libraries returns Nothing, so the runtime reports its usual load failure.
    ''' </summary>
    Private Shared Function ResolveAssemblies(sender As Object, e As ResolveEventArgs) As Reflection.Assembly
        Dim desiredAssembly = New Reflection.AssemblyName(e.Name)
        System.Diagnostics.Debug.Print("Desired Name=" & desiredAssembly.Name)
        Select Case desiredAssembly.Name
            Case "DevComponents.DotNetBar2"
                Return Reflection.Assembly.Load(My.Resources.DevComponents_DotNetBar2)
            Case "ExpTreeLib"
                Return Reflection.Assembly.Load(My.Resources.ExpTreeLib)
        End Select
        Return Nothing
    End Function
    Private Sub Main_LanugageChangedEvent(lang As String)


    End Sub


    Protected Overrides Function OnStartup(eventArgs As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) As Boolean
        ' The file is handed to frmMain before the base startup runs and raises the Startup event.
        If eventArgs.CommandLine.Count > 0 Then
            LoadLC8(eventArgs.CommandLine(0))
        End If
        Return MyBase.OnStartup(eventArgs)
    End Function

    ''' <summary>
    ''' Raises the StartupNextInstance
    ''' </summary>
    ''' <param name="eventArgs">StartupNextInstanceEventArgs</param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnStartupNextInstance(ByVal eventArgs As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs)
        ' A second launch passes its command line here instead of starting its own window. Only
        ' the first argument is used.
        If eventArgs.CommandLine.Count > 0 Then
            LoadLC8(eventArgs.CommandLine(0))
        End If
        MyBase.OnStartupNextInstance(eventArgs)
    End Sub

    ''' <summary>
    ''' Only files with the .lc8 extension are opened, compared case-insensitively, so ".LC8" also
    ''' matches. Any other path is silently ignored.
    ''' </summary>
    Protected Sub LoadLC8(ByVal filePath As String)
        Dim fi As New FileInfo(filePath)
        Select Case fi.Extension.ToLower
            Case ".lc8"
                My.Forms.frmMain.LoadFileDirect(filePath)
        End Select
    End Sub
End Class
End Namespace
