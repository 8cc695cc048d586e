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

    ''' <summary>
    ''' Runs action while the modal windows that open are answered in turn by answers; a window is looked for among
    ''' the open forms, so one that never becomes active (such as InputBox's) is found too; a window beyond them is
    ''' cancelled. Returns the titles of all the windows.
    ''' </summary>
    Public Function AnsweringEach(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim titles As New List(Of String), seen As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso Not seen.Contains(o))
                                   If f Is Nothing Then Return
                                   seen.Add(f)
                                   titles.Add(f.Text)
                                   If titles.Count > answers.Length Then f.DialogResult = DialogResult.Cancel Else answers(titles.Count - 1)(f)
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return titles
    End Function
End Module
