' Starts the analysis program for a test behind the licence check: a fresh working folder holding the
' C:\Power to Win 9.0 tree (MONO_IOMAP=all maps the backslash paths onto it), a clean registry key, the main
' form, and the steps frmMDIForm_Load runs after the licence check, in the same order.
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Boot
    Public ReadOnly Property Root As String = Path.Combine(Path.GetTempPath(), "calbeRa-tests-" & Diagnostics.Process.GetCurrentProcess().Id)
    Public ReadOnly Property AppFolder As String = Path.Combine(Root, "C:", "Power to Win 9.0")
    Private started As Boolean

    Public ReadOnly Property Main As frmMDIForm
        Get
            Return Global.calbeRa.My.MyProject.Forms.frmMDIForm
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
        Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\Power to Win 9.0", False)

        Dim form = Main
        form.CreateControl()
        FID = 0
        CID = 0
        form.CreateDefaultGroups()
        ReadDirectoryData()
        form.ReadChannelGroups()
        form.ReadRegistryData()
        SetColorTheme()
        Assert.True(ReadConfiguration())
        LoadMathChannels()
        ProcessMathStrings()
        LoadGlobalConstants()
        LoadColorPalette()
        LoadExcelReports()
        LoadLoginNames()
        For i = 0 To 15
            Folder(i).DatumID = -1
            Folder(i).DatumLap = 0
            Folder(i).CurrentID = 0
            Folder(i).Initialize()
            For j = 0 To 15
                Folder(i).File(j).Initialize()
            Next
        Next
        form.ReadLastState()
        Folder(FID).FolderLoaded = True
        TrackHeader.Initialize()
        form.tabFolder.SelectedIndex = -1
        form.tabFolder.SelectedIndex = FID
        form.tabDetails.SelectedIndex = CurrentView
        CreateCursors()
        Return form
    End Function

    ''' <summary>
    ''' Runs action while the next modal window (a dialog or a message box) that opens is answered by
    ''' answer, which gets that window; returns the window's title.
    ''' </summary>
    Public Function Answering(action As Action, answer As Action(Of Form)) As String
        ' Without a window manager no form is active: the window is the first shown modal one that is new.
        ' A failing answer cancels the window and fails the action; an answer that leaves it open cancels it.
        Dim title As String = Nothing, failure As Exception = Nothing
        Dim shown = Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        Dim before = shown(), timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim active = shown().FirstOrDefault(Function(f) Not before.Contains(f))
                                   If active Is Nothing Then Return
                                   timer.Stop()
                                   title = active.Text
                                   Try
                                       answer(active)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   If active.DialogResult = DialogResult.None Then active.DialogResult = DialogResult.Cancel
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New InvalidOperationException("Answering """ & title & """ failed", failure)
        Return title
    End Function

    ''' <summary>Answers a modal window with the given result.</summary>
    Public Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Runs the main form's handler (a Handles method) as its event would, e.g. Raise("tabGraphs_SelectedIndexChanged").</summary>
    Public Sub Raise(handler As String, Optional args As EventArgs = Nothing)
        Dim m = GetType(frmMDIForm).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Try
            m.Invoke(Main, {Nothing, If(args, EventArgs.Empty)})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Answers a window by pressing its button with that text (without the &amp;), e.g. a message box's "Yes".</summary>
    Public Function Press(button As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Function

    ''' <summary>Answers a file dialog as a user would: types the full path, picks the file type (1-based, 0 keeps it) and presses Save or Open.</summary>
    Public Function PickFile(file As String, Optional type As Integer = 0) As Action(Of Form)
        Return Sub(f)
                   Dim boxes = f.Controls.OfType(Of ComboBox)().ToList() ' file type, file name
                   If type > 0 Then boxes(0).SelectedIndex = type - 1
                   boxes(1).Text = file
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Runs action while the modal windows that open one after another (e.g. a name prompt, then a file
    ''' dialog) are answered in turn by answers, as Answering answers one; returns their titles.
    ''' </summary>
    Public Function AnsweringInTurn(action As Action, ParamArray answers As Action(Of Form)()) As String()
        Dim titles As New List(Of String), failure As Exception = Nothing, timer As New Timer With {.Interval = 50}
        Dim shown = Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        Dim seen = shown()
        AddHandler timer.Tick, Sub()
                                   seen.RemoveAll(Function(f) Not f.Visible) ' a form shown again is new again
                                   Dim active = shown().FirstOrDefault(Function(f) Not seen.Contains(f))
                                   If active Is Nothing Then Return
                                   timer.Stop()
                                   seen.Add(active) : titles.Add(active.Text)
                                   Try
                                       answers(titles.Count - 1)(active)
                                   Catch ex As Exception
                                       failure = If(failure, ex)
                                   End Try
                                   If active.DialogResult = DialogResult.None Then active.DialogResult = DialogResult.Cancel
                                   If titles.Count < answers.Length Then timer.Start()
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New InvalidOperationException("Answering """ & String.Join(""", """, titles) & """ failed", failure)
        Return titles.ToArray()
    End Function
End Module
