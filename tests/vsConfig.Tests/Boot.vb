' Starts the configuration program for a test behind the licence check: a fresh working folder holding the
' C:\Power to Win 9.0 tree (MONO_IOMAP=all maps the backslash paths onto it), a clean registry key, the main
' form, and the steps frmMDIForm_Load runs after the licence check, in the same order, with its defaults.
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Boot
    Public ReadOnly Property Root As String = Path.Combine(Path.GetTempPath(), "vsConfig-tests-" & Diagnostics.Process.GetCurrentProcess().Id)
    Public ReadOnly Property AppFolder As String = Path.Combine(Root, "C:", "Power to Win 9.0")
    Private started As Boolean

    Public ReadOnly Property Main As frmMDIForm
        Get
            Return Global.vsConfig.My.MyProject.Forms.frmMDIForm
        End Get
    End Property

    ''' <summary>Starts the program once for the test run; later calls return the running main form.</summary>
    Public Function Start() As frmMDIForm
        If started Then Return Main
        started = True
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        For Each d In {"Data", "Setup", "Track", "Reports", "Sample", "Maps", "Libs", "Math", "License"}
            Directory.CreateDirectory(Path.Combine(AppFolder, d))
        Next
        Dim data = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        For Each f In Directory.GetFiles(data, "*", SearchOption.AllDirectories)
            Dim target = Path.Combine(AppFolder, f.Substring(data.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target, True)
        Next
        Environment.CurrentDirectory = Root
        ' The simulated logger is attached while this file exists (stubs/LoggerDevice).
        Environment.SetEnvironmentVariable("LOGGER_MEMORY", Path.Combine(Root, "logger.mem"))
        Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\Power to Win 9.0", False)

        Dim form = Main
        form.CreateControl()
        ReadDirectoryData()
        Assert.True(ReadConfiguration())
        CurrentCar = 1
        HardwareLevel = 4
        ECUChannelCount = 64
        DefaultDash = 1
        PreserveQMT = True
        MonitorFontSize = 8
        form.SetLayoutLocks()
        LoadColorPalette()
        LoadLoginNames()
        LoadMathChannels()
        ProcessMathStrings()
        LoadSetupNames()
        LoadCarData()
        SID = -1
        CopySID = -1
        LoadAnalogLabels()
        InitializeUSB()
        Return form
    End Function

    ''' <summary>Answers a modal window with the given result.</summary>
    Public Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function
End Module
