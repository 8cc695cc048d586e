' Manages up to ten car setup files and the main form's car list and setup tree built from them.
' Each file is a binary SetupRecord at SetupDirectory & "\@LCU" & n & ".Cal" for car number n from
' 1 to 10. LoadCarData fills the car combo box and the cboData map, LoadTreeData builds the tree
' for CurrentCar, and the Open routines show the editor for a chosen section. The module fields
' SID, CarData, CopySID and CopyData are shared state: SID names the setup section in use, and
' CopyThisSetup and PasteThisSetup move one section of SetupData through CopyData. Setup and
' support IDs are small integer constants, and they also appear as the three-digit suffix of each
' tree node's Tag.
Option Strict Off
Option Explicit On

Module CarFolder

    ' Current Selected Data
    Public CID As Short
    ''' <summary>
    ''' Setup section ID, one of the ID constants below, that CopyThisSetup and PasteThisSetup act
    ''' on.
    ''' </summary>
    Public SID As Short
    ''' <summary>
    ''' Record read from a car file. LoadTreeData and LoadCarData both overwrite it, so it holds
    ''' whichever file was read last.
    ''' </summary>
    Public CarData As SetupRecord

    ''' <summary>
    ''' Section ID of the data held in CopyData, or -1 when CopyThisSetup was called for a section
    ''' it does not copy.
    ''' </summary>
    Public CopySID As Short
    ''' <summary>
    ''' Record filled by CopyThisSetup and read by PasteThisSetup. Only the fields of section
    ''' CopySID are written.
    ''' </summary>
    Public CopyData As SetupRecord

    ''' <summary>
    ''' Setup section IDs 0 to 15. Each is also the index into SetupName, the SetupIndex of the
    ''' car's tree children and the suffix of their Tag; for example, IDFUELCAL gives Tag "CAR:007".
    ''' </summary>
    Public Const IDOUTINGDATA As Short = 0
    Public Const IDLOGTABLE As Short = 1
    Public Const IDALARMS As Short = 2
    Public Const IDDASHSETUP As Short = 3
    Public Const IDTELLTALES As Short = 4
    Public Const IDQUALIFY As Short = 5
    Public Const IDLOGBOOK As Short = 6
    Public Const IDFUELCAL As Short = 7
    Public Const IDCALIBRATION As Short = 8
    Public Const IDECUCAL As Short = 9
    Public Const IDDIGITALS As Short = 10
    Public Const IDTELEMETRY As Short = 11
    Public Const IDCOMMS As Short = 12
    Public Const IDPOWER As Short = 13
    Public Const IDAUXOUT As Short = 14
    Public Const IDCONSTANTS As Short = 15

    ''' <summary>
    ''' Support IDs overlap setup IDs 0 to 2, so the node's Tag prefix, not the number alone, tells
    ''' which set an ID belongs to.
    ''' </summary>
    Public Const IDOBMATH As Short = 0
    Public Const IDREGISTER As Short = 1
    Public Const IDCHANNELS As Short = 2

    ''' <summary>
    ''' Maps a position in frmMDIForm.cboCar to the car number shown there, with ten slots for the
    ''' ten possible cars. LoadCarData fills it and SetCurrentCar searches it.
    ''' </summary>
    Public cboData(9) As Short

    ''' <summary>
    ''' Rebuilds the tree as a root, one car node for CurrentCar when its file exists, and a fixed
    ''' Support node. Any runtime error jumps to ErrHandler at the end, so the sub returns quietly
    ''' with the tree as built so far.
    ''' </summary>
    Public Sub LoadTreeData()

        On Error GoTo ErrHandler

        Dim j As Short
        Dim CarPath As String
        Dim hSetupFile As Short
        Dim hChannelFile As Short
        Dim CarInfo As SetupRecord
        Dim CarIndex As Short
        Dim SetupIndex As Short

        Dim objCar As TreeNode
        Dim Child1 As TreeNode
        Dim Child2 As TreeNode

        With frmMDIForm

            ' Clearing first means each call replaces the tree rather than adding to it.
            .tvwChannels.Nodes.Clear()

            objCar = .tvwChannels.Nodes.Add("Root")
            objCar.Text = "My Setups"
            objCar.Expand()
            objCar.ImageIndex = 0
            objCar.SelectedImageIndex = 0
            objCar.Tag = ""

            ' For CurrentCar = 3 this names the file "@LCU3.Cal" in SetupDirectory.
            CarPath = SetupDirectory & "\@LCU" & CurrentCar & ".Cal"

            If (FileExists(CarPath)) Then

                hSetupFile = FreeFile()
                ' FreeFile supplies a file number not already in use, so this open does not clash
                ' with others.
                FileOpen(hSetupFile, CarPath, OpenMode.Binary)
                ' FileGet reads a whole SetupRecord from the start of the file into the module
                ' field CarData, whose CarName and Driver feed the node text.
                FileGet(hSetupFile, CarData)
                FileClose(hSetupFile)

                ' The car node is the root's first child here, which is why the loop below reaches
                ' it as Nodes(0).Nodes(0).
                Child1 = .tvwChannels.Nodes(0).Nodes.Add("Child 1")
                ' RTrim strips trailing spaces from the stored names; car 3 shows as "Car 03 - "
                ' followed by name and driver.
                Child1.Text = "Car " & Format(CurrentCar, "00") & " - " & RTrim(CarData.CarName) & " - " & RTrim(CarData.Driver)
                Child1.Expand()
                Child1.ImageIndex = 1
                Child1.SelectedImageIndex = 1
                Child1.Tag = "CAR"
                Child1.ContextMenuStrip = frmMDIForm.mnuFolder
                CarIndex = Child1.Index

                ' One child per setup section, 0 to 15, in ID order. Images start at 2 because 0
                ' and 1 are the root and car icons. SetupIndex 7 gets image 9 and Tag "CAR:007",
                ' matching GetImageIndex for the IDs it lists.
                For SetupIndex = 0 To 15
                    Child2 = .tvwChannels.Nodes(0).Nodes(0).Nodes.Add("Grandchild")
                    Child2.Text = RTrim(SetupName(SetupIndex))
                    Child2.Expand()
                    Child2.ImageIndex = SetupIndex + 2
                    Child2.SelectedImageIndex = Child2.ImageIndex
                    Child2.Tag = .tvwChannels.Nodes(0).Nodes(0).Tag & ":" & Format(SetupIndex, "000")
                    Child2.ContextMenuStrip = frmMDIForm.mnuSetups
                Next SetupIndex
            Else
                ' Without the file no car node is made, so the Support node becomes the root's
                ' first child.
                MsgBox("No setup information is available for Car " & CurrentCar, MsgBoxStyle.Information, "Check Cars Folder")
            End If

            ' The Support node is at index 1 after a car node, or at index 0 when there was no car
            ' file. CarIndex keeps its real index for the grandchildren below.
            Child1 = .tvwChannels.Nodes(0).Nodes.Add("Child 2")
            Child1.Text = "Support"
            Child1.Expand()
            Child1.ImageIndex = 18
            Child1.SelectedImageIndex = 18
            Child1.Tag = "SUP"
            CarIndex = Child1.Index

            Child2 = .tvwChannels.Nodes(0).Nodes(CarIndex).Nodes.Add("Grandchild")
            Child2.Text = "Onboard Math"
            Child2.Expand()
            Child2.ImageIndex = 19
            Child2.SelectedImageIndex = 19
            ' Support tags end in the support ID: "SUP:000", "SUP:001" and "SUP:002" match
            ' IDOBMATH, IDREGISTER and IDCHANNELS.
            Child2.Tag = .tvwChannels.Nodes(0).Nodes(CarIndex).Tag & ":" & Format(0, "000")

            Child2 = .tvwChannels.Nodes(0).Nodes(CarIndex).Nodes.Add("Grandchild")
            Child2.Text = "LCU Registration"
            Child2.Expand()
            Child2.ImageIndex = 20
            Child2.SelectedImageIndex = 20
            Child2.Tag = .tvwChannels.Nodes(0).Nodes(CarIndex).Tag & ":" & Format(1, "000")

            Child2 = .tvwChannels.Nodes(0).Nodes(CarIndex).Nodes.Add("Grandchild")
            Child2.Text = "Channel Definitions"
            Child2.Expand()
            Child2.ImageIndex = 21
            Child2.SelectedImageIndex = 21
            Child2.Tag = .tvwChannels.Nodes(0).Nodes(CarIndex).Tag & ":" & Format(2, "000")

            ' Expands every node, including the car's setup children.
            .tvwChannels.ExpandAll()

        End With

' Reached by falling through on success or through On Error. Nothing is reported either way.
ErrHandler:
    End Sub

    ''' <summary>
    ''' Lists each existing car file, cars 1 to 10 in order, in cboCar and records each entry's car
    ''' number in cboData. The entry for CurrentCar is selected, or the first entry when that car
    ''' has no file. Each file read overwrites CarData, so afterwards it holds the last car found.
    ''' </summary>
    Public Sub LoadCarData()

        Dim j As Short
        Dim CarPath As String
        Dim hSetupFile As Short
        Dim CarInfo As SetupRecord
        Dim CarIndex As Short
        Dim CurrentCarIndex As Integer
        Dim Current As Boolean

        With frmMDIForm

            .cboCar.Items.Clear()

            'initialise data
            CarIndex = 0
            ' One-based position of the entry to select. The default of 1 picks the first entry.
            CurrentCarIndex = 1

            For j = 0 To 9

                ' j runs 0 to 9 for car numbers 1 to 10.
                CarPath = SetupDirectory & "\@LCU" & (j + 1) & ".Cal"

                If (FileExists(CarPath)) Then

                    hSetupFile = FreeFile()
                    FileOpen(hSetupFile, CarPath, OpenMode.Binary)
                    FileGet(hSetupFile, CarData)
                    FileClose(hSetupFile)

                    .cboCar.Items.Add("Car " & Format(j + 1, "00") & " - " & RTrim(CarData.CarName) & " - " & RTrim(CarData.Driver))
                    ' CarIndex counts only files that exist, so gaps in car numbers close up. With
                    ' files for cars 1, 3 and 4, cboData starts 1, 3, 4.
                    cboData(CarIndex) = j + 1
                    Current = (CurrentCar = j + 1)
                    If (Current) Then
                        ' Items.Count right after the Add is the one-based position of the new
                        ' entry.
                        CurrentCarIndex = .cboCar.Items.Count
                    End If

                    CarIndex = CarIndex + 1

                End If

            Next j

            ' Converts back to zero-based. In the example above with CurrentCar = 4,
            ' CurrentCarIndex is 3 and entry 2 is selected. With no files the combo stays empty
            ' and no selection is set.
            If .cboCar.Items.Count > 0 Then .cboCar.SelectedIndex = CurrentCarIndex - 1

        End With

    End Sub

    ''' <summary>
    ''' Display names for setup sections, indexed by the ID constants. LoadTreeData reads them for
    ''' node text, so names appear there only if this has run first.
    ''' </summary>
    Public Sub LoadSetupNames()
        SetupName(0) = "Outing Data"
        SetupName(1) = "Logging Table"
        SetupName(2) = "System Alarms"
        SetupName(3) = "Dash Setup"
        SetupName(4) = "Tell-Tales"
        SetupName(5) = "Qualifying Mode"
        SetupName(6) = "Engine Logbook"
        SetupName(7) = "Fuel Calibration"
        SetupName(8) = "Analog Calibration"
        SetupName(9) = "ECU Cals"
        SetupName(10) = "Digital Channels"
        SetupName(11) = "Telemetry"
        SetupName(12) = "TX Output"
        SetupName(13) = "Power"
        SetupName(14) = "Aux Outputs"
        SetupName(15) = "Constants"
    End Sub

    ''' <summary>
    ''' Returns the lowest car number from 1 to 10 whose file does not exist, or -1 when all ten
    ''' exist. Files for cars 1, 2 and 4 give 3.
    ''' </summary>
    Public Function NextAvailableCar() As Short

        Dim CarPath As String
        Dim k As Short
        Dim CarIndex As Short

        NextAvailableCar = -1

        For k = 1 To 10
            CarPath = SetupDirectory & "\@LCU" & k & ".Cal"
            If Not (FileExists(CarPath)) Then
                NextAvailableCar = k
                Exit Function
            End If
        Next k

    End Function

    ''' <summary>
    ''' Returns the lowest car number from 1 to 10 whose file exists, or -1 when none do. It does
    ''' not read CurrentCar; it only scans the files.
    ''' </summary>
    Public Function GetCurrentCar() As Short

        Dim CarPath As String
        Dim k As Short
        Dim CarIndex As Short

        GetCurrentCar = -1

        For k = 1 To 10
            CarPath = SetupDirectory & "\@LCU" & k & ".Cal"
            If (FileExists(CarPath)) Then
                GetCurrentCar = k
                Exit Function
            End If
        Next k

    End Function

    ''' <summary>
    ''' Deletes the current car's file after confirmation, then moves CurrentCar to the lowest car
    ''' that still has a file and reloads the car list.
    ''' </summary>
    Public Sub DeleteCurrentCar()

        Dim CarPath As String
        Dim CarIndex As Short

        ' Prevent Deletion of Car 1!
        If (CurrentCar = 1) Then
            MsgBox("Cannot delete default Car 1", MsgBoxStyle.Exclamation, "Delete Current Car")
            Exit Sub
        End If

        If (MsgBox("OK to delete the Current Car", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Car") = MsgBoxResult.Yes) Then
            ' Kill the car file
            CarPath = SetupDirectory & "\@LCU" & CurrentCar & ".Cal"
            Kill(CarPath)
            ' The scan starts at 1, so car 1 is chosen whenever its file exists. With no file
            ' left, the -1 result leaves CurrentCar at the deleted number.
            CarIndex = GetCurrentCar()
            If CarIndex <> -1 Then
                CurrentCar = CarIndex
            End If
            ' Only the combo is rebuilt here, so the deleted car disappears from it and the new
            ' CurrentCar is selected. The tree is not rebuilt.
            LoadCarData()
        End If

    End Sub

    ''' <summary>
    ''' Maps a setup section ID to its tree image, which is ID + 2 for each ID listed. Any other
    ''' value gives 0, the root's image.
    ''' </summary>
    Public Function GetImageIndex(ByVal j As Short) As Integer

        Select Case j
            Case IDOUTINGDATA
                GetImageIndex = 2
            Case IDLOGTABLE
                GetImageIndex = 3
            Case IDALARMS
                GetImageIndex = 4
            Case IDDASHSETUP
                GetImageIndex = 5
            Case IDTELLTALES
                GetImageIndex = 6
            Case IDQUALIFY
                GetImageIndex = 7
            Case IDLOGBOOK
                GetImageIndex = 8
            Case IDFUELCAL
                GetImageIndex = 9
            Case IDDIGITALS
                GetImageIndex = 10
            Case IDTELEMETRY
                GetImageIndex = 11
            Case IDCOMMS
                GetImageIndex = 12
            Case IDPOWER
                GetImageIndex = 13
            Case IDAUXOUT
                GetImageIndex = 14
            Case Else
                GetImageIndex = 0
        End Select

    End Function

    ''' <summary>
    ''' Shows the editor for a setup section. The parameter shadows the module field SID, so only
    ''' the value passed in is read. Most sections open as modal dialogs, while calibration and
    ''' constants go through methods on the MDI form.
    ''' </summary>
    Public Sub OpenSelectedSetup(ByVal SID As Short)

        Select Case SID

            Case IDOUTINGDATA
                frmTrackData.ShowDialog()

            Case IDLOGTABLE
                frmLogTable.ShowDialog()

            Case IDALARMS
                frmAlarms.ShowDialog()

            Case IDDASHSETUP
                ' When DefaultDash is 0, choosing dash setup opens nothing.
                If DefaultDash = 0 Then
                    ' Default steering wheel option...do not call NNAS
                Else
                    frmSteering.ShowDialog()
                End If

            Case IDTELLTALES
                frmTelltales.ShowDialog()

            Case IDQUALIFY
                frmQualifying.ShowDialog()

            Case IDLOGBOOK
                frmLogBook.ShowDialog()

            Case IDFUELCAL
                frmFuelCal.ShowDialog()

            Case IDECUCAL
                frmECUCal.ShowDialog()

            Case IDCALIBRATION
                frmMDIForm.OpenCalibrationWindow()

            Case IDDIGITALS
                frmDigital4.ShowDialog()

            Case IDTELEMETRY
                frmMRTelem.ShowDialog()

            Case IDCOMMS
                frmLCUOut.ShowDialog()

            Case IDPOWER
                ' Hardware levels 3 and 4 use frmPower4. Levels 1 and 2, and any other value, use
                ' frmPower.
                Select Case HardwareLevel
                    Case 1, 2
                        frmPower.ShowDialog()
                    Case 3, 4
                        frmPower4.ShowDialog()
                    Case Else
                        frmPower.ShowDialog()
                End Select

            Case IDAUXOUT
                frmOutputs.ShowDialog()

            Case IDCONSTANTS
                frmMDIForm.OpenConstantsWindow()

        End Select

    End Sub

    ''' <summary>
    ''' Shows the editor for a Support child using support IDs 0 to 2; other values do nothing. The
    ''' parameter shadows the module field SID.
    ''' </summary>
    Public Sub OpenSupportSetup(ByVal SID As Short)

        Select Case SID

            Case IDOBMATH
                frmMDIForm.OpenOnBoardMathWindow()

            Case IDREGISTER
                frmLCUPaths.ShowDialog()

            Case IDCHANNELS
                frmChlData.ShowDialog()

        End Select

    End Sub

    Public Sub SetCurrentCar()

        ' If ReturnIndex + 1 is not in cboData, IndexOf returns -1, and setting SelectedIndex to
        ' -1 clears the combo's selection.
        If (frmCurrentCar.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' ReturnIndex is only applied when the dialog ends with OK. Any other result leaves
            ' the selection unchanged. It is the car's file slot (car number - 1); cboData gives
            ' that car's place in the list.
            frmMDIForm.cboCar.SelectedIndex = Array.IndexOf(cboData, CShort(ReturnIndex + 1))
        End If

    End Sub

    ''' <summary>
    ''' Shows the create-car dialog modally, then rebuilds the car list so any car file present
    ''' after the dialog closes is listed.
    ''' </summary>
    Public Sub AddNewCar()

        frmCreateCar.ShowDialog()
        LoadCarData()

    End Sub

    ''' <summary>
    ''' Copies the fields of one setup section, chosen by the module field SID, from SetupData into
    ''' CopyData and records that section in CopySID. A runtime error, such as an index past an
    ''' array's end, jumps to ErrHandler and leaves CopyData partly filled with CopySID already set.
    ''' </summary>
    Public Sub CopyThisSetup()

        On Error GoTo ErrHandler

        Dim j As Short
        Dim ScanA As Integer
        Dim ScanB As Integer
        Dim ScanC As Integer

        CopySID = SID
        ' CopyData is prepared with Initialize before any field is written. The copy below then
        ' fills only the fields of the one section selected by SID.
        CopyData.Initialize()

        Select Case SID

            Case IDOUTINGDATA

                CopyData.Driver = SetupData.Driver
                CopyData.CarName = SetupData.CarName
                CopyData.Comment1 = SetupData.Comment1
                CopyData.Comment2 = SetupData.Comment2
                CopyData.TrackName = SetupData.TrackName
                CopyData.TrackLength = SetupData.TrackLength
                CopyData.BeaconMask = SetupData.BeaconMask

            Case IDLOGTABLE

                ' The bound is inclusive, so StandardChannels + 1 entries are copied. A value of
                ' 20 copies entries 0 to 20, and later entries in CopyData stay zero.
                For ScanA = 0 To SetupData.StandardChannels
                    CopyData.SampleRate(ScanA).ChannelID = SetupData.SampleRate(ScanA).ChannelID
                    CopyData.SampleRate(ScanA).DataLength = SetupData.SampleRate(ScanA).DataLength
                    CopyData.SampleRate(ScanA).SampleRate = SetupData.SampleRate(ScanA).SampleRate
                Next ScanA
                CopyData.StandardChannels = SetupData.StandardChannels
                CopyData.LoggerFlag = SetupData.LoggerFlag
                CopyData.EnableRPM = SetupData.EnableRPM
                CopyData.EnableSpeed = SetupData.EnableSpeed
                CopyData.DisableRPM = SetupData.DisableRPM
                CopyData.DisableSpeed = SetupData.DisableSpeed
                CopyData.StartSwitch = SetupData.StartSwitch

            Case IDALARMS

                ' All 16 alarm slots are copied, whatever they contain.
                For ScanA = 0 To 15
                    CopyData.Alarms(ScanA).Channel = SetupData.Alarms(ScanA).Channel
                    CopyData.Alarms(ScanA).Label = SetupData.Alarms(ScanA).Label
                    CopyData.Alarms(ScanA).Threshold = SetupData.Alarms(ScanA).Threshold
                    CopyData.Alarms(ScanA).Adjustment = SetupData.Alarms(ScanA).Adjustment
                    CopyData.Alarms(ScanA).MaskTime = SetupData.Alarms(ScanA).MaskTime
                    CopyData.Alarms(ScanA).Config_Renamed = SetupData.Alarms(ScanA).Config_Renamed
                    CopyData.Alarms(ScanA).EnableRPM = SetupData.Alarms(ScanA).EnableRPM
                    CopyData.Alarms(ScanA).MaskTime = SetupData.Alarms(ScanA).MaskTime
                    CopyData.Alarms(ScanA).Timer_Renamed = SetupData.Alarms(ScanA).Timer_Renamed
                Next ScanA
                CopyData.AlarmRPM = SetupData.AlarmRPM
                CopyData.AlarmSpeed = SetupData.AlarmSpeed
                CopyData.AlarmDelay = SetupData.AlarmDelay

            Case IDDASHSETUP

                ' Four Page and four Sats entries of six channels each are copied, then five
                ' ShiftLampRPM rows of seven Gear values.
                For ScanC = 0 To 3
                    For ScanA = 0 To 5
                        CopyData.Page(ScanC).Channel(ScanA) = SetupData.Page(ScanC).Channel(ScanA)
                        CopyData.Sats(ScanC).Channel(ScanA) = SetupData.Sats(ScanC).Channel(ScanA)
                    Next ScanA
                Next ScanC
                For ScanA = 0 To 4
                    For ScanC = 0 To 6
                        CopyData.ShiftLampRPM(ScanA).Gear(ScanC) = SetupData.ShiftLampRPM(ScanA).Gear(ScanC)
                    Next ScanC
                Next ScanA
                CopyData.NeutralLamp = SetupData.NeutralLamp
                CopyData.Intensity = SetupData.Intensity
                CopyData.TimeFormat = SetupData.TimeFormat
                CopyData.DashVersion_Renamed = SetupData.DashVersion_Renamed
                CopyData.LeftGraph = SetupData.LeftGraph
                CopyData.RightGraph = SetupData.RightGraph

            Case IDTELLTALES

                For ScanA = 0 To 15
                    CopyData.Telltales(ScanA).Config_Renamed = SetupData.Telltales(ScanA).Config_Renamed
                    CopyData.Telltales(ScanA).Channel = SetupData.Telltales(ScanA).Channel
                    CopyData.Telltales(ScanA).EnableRPM = SetupData.Telltales(ScanA).EnableRPM
                    CopyData.Telltales(ScanA).MaskTime = SetupData.Telltales(ScanA).MaskTime
                Next ScanA
                CopyData.TellTaleRPM = SetupData.TellTaleRPM
                CopyData.TellTaleSpeed = SetupData.TellTaleSpeed
                CopyData.TellTaleFlag = SetupData.TellTaleFlag
                CopyData.TellTaleDelay = SetupData.TellTaleDelay

            Case IDQUALIFY

                ' Eight split datums are copied, along with the qualifying settings that follow.
                For ScanA = 0 To 7
                    CopyData.SplitDatums(ScanA) = SetupData.SplitDatums(ScanA)
                Next ScanA
                CopyData.FastLapTime = SetupData.FastLapTime
                CopyData.QualifyMode = SetupData.QualifyMode
                CopyData.QualLEDTime = SetupData.QualLEDTime
                CopyData.MaximumSplits = SetupData.MaximumSplits

            Case IDLOGBOOK

                For ScanA = 0 To 7
                    CopyData.Logbook(ScanA).Channel = SetupData.Logbook(ScanA).Channel
                    CopyData.Logbook(ScanA).Limit = SetupData.Logbook(ScanA).Limit
                    CopyData.Logbook(ScanA).Config_Renamed = SetupData.Logbook(ScanA).Config_Renamed
                Next ScanA
                CopyData.EngineName = SetupData.EngineName
                CopyData.EngineNumber = SetupData.EngineNumber

            Case IDFUELCAL

                CopyData.TotalFuel = SetupData.TotalFuel
                CopyData.FuelTank = SetupData.FuelTank
                CopyData.GalsSegment = SetupData.GalsSegment
                CopyData.FuelCorrection = SetupData.FuelCorrection
                CopyData.FuelCalibration = SetupData.FuelCalibration
                CopyData.FuelChannel = SetupData.FuelChannel
                CopyData.CountMode = SetupData.CountMode

            Case IDDIGITALS

                For ScanA = 0 To 7
                    CopyData.Digital(ScanA).Type = SetupData.Digital(ScanA).Type
                    CopyData.Digital(ScanA).Circumference = SetupData.Digital(ScanA).Circumference
                    CopyData.Digital(ScanA).Teeth = SetupData.Digital(ScanA).Teeth
                Next ScanA

            Case IDTELEMETRY
                For ScanA = 0 To 255
                Next ScanA
                For ScanC = 0 To 31
                    For ScanA = 0 To 15
                    Next ScanA
                Next ScanC

            Case IDCOMMS
                For ScanA = 0 To 15
                    CopyData.LCUOut(ScanA) = SetupData.LCUOut(ScanA)
                Next ScanA
                CopyData.LCUOutBaud = SetupData.LCUOutBaud

            Case IDPOWER
                ' The bound comes from SetupData.PowerSave, so CopyData.PowerSave must be at least
                ' as long. A shorter one raises an error that ends the copy at ErrHandler.
                For ScanB = 0 To UBound(SetupData.PowerSave)
                    CopyData.PowerSave(ScanB) = SetupData.PowerSave(ScanB)
                Next ScanB

            Case Else
                ' IDs with no case here copy nothing: IDCALIBRATION, IDECUCAL, IDCONSTANTS and any
                ' unknown value. The -1 marks CopyData as holding no section.
                CopySID = -1

        End Select

ErrHandler:
    End Sub

    ''' <summary>
    ''' Writes CopyData back into SetupData for the section named by the module field SID. CopySID
    ''' is not read here, so the pasted fields belong to the section SID names now. IDs without a
    ''' case leave SetupData unchanged.
    ''' </summary>
    Public Sub PasteThisSetup()

        On Error GoTo ErrHandler

        Dim j As Short
        Dim k As Short
        Dim m As Short
        Dim Limit As Short

        Select Case SID

            Case IDOUTINGDATA

                SetupData.Driver = CopyData.Driver
                SetupData.CarName = CopyData.CarName
                SetupData.Comment1 = CopyData.Comment1
                SetupData.Comment2 = CopyData.Comment2
                SetupData.TrackName = CopyData.TrackName
                SetupData.TrackLength = CopyData.TrackLength
                SetupData.BeaconMask = CopyData.BeaconMask

            Case IDLOGTABLE

                ' The bound comes from CopyData, so the copied StandardChannels value sets how
                ' many log-table entries are pasted. SetupData entries past it keep their values.
                For j = 0 To CopyData.StandardChannels
                    SetupData.SampleRate(j).ChannelID = CopyData.SampleRate(j).ChannelID
                    SetupData.SampleRate(j).DataLength = CopyData.SampleRate(j).DataLength
                    SetupData.SampleRate(j).SampleRate = CopyData.SampleRate(j).SampleRate
                Next j
                SetupData.StandardChannels = CopyData.StandardChannels
                SetupData.LoggerFlag = CopyData.LoggerFlag
                SetupData.EnableRPM = CopyData.EnableRPM
                SetupData.EnableSpeed = CopyData.EnableSpeed
                SetupData.DisableRPM = CopyData.DisableRPM
                SetupData.DisableSpeed = CopyData.DisableSpeed
                SetupData.StartSwitch = CopyData.StartSwitch

            Case IDALARMS

                For j = 0 To 15
                    SetupData.Alarms(j).Channel = CopyData.Alarms(j).Channel
                    SetupData.Alarms(j).Label = CopyData.Alarms(j).Label
                    SetupData.Alarms(j).Threshold = CopyData.Alarms(j).Threshold
                    SetupData.Alarms(j).Adjustment = CopyData.Alarms(j).Adjustment
                    SetupData.Alarms(j).MaskTime = CopyData.Alarms(j).MaskTime
                    SetupData.Alarms(j).Config_Renamed = CopyData.Alarms(j).Config_Renamed
                    SetupData.Alarms(j).EnableRPM = CopyData.Alarms(j).EnableRPM
                    SetupData.Alarms(j).MaskTime = CopyData.Alarms(j).MaskTime
                    SetupData.Alarms(j).Timer_Renamed = CopyData.Alarms(j).Timer_Renamed
                Next j
                SetupData.AlarmRPM = CopyData.AlarmRPM
                SetupData.AlarmSpeed = CopyData.AlarmSpeed
                SetupData.AlarmDelay = CopyData.AlarmDelay

            Case IDDASHSETUP

                For k = 0 To 3
                    For j = 0 To 5
                        SetupData.Page(k).Channel(j) = CopyData.Page(k).Channel(j)
                        SetupData.Sats(k).Channel(j) = CopyData.Sats(k).Channel(j)
                    Next j
                Next k
                For j = 0 To 4
                    For k = 0 To 6
                        SetupData.ShiftLampRPM(j).Gear(k) = CopyData.ShiftLampRPM(j).Gear(k)
                    Next k
                Next j
                SetupData.NeutralLamp = CopyData.NeutralLamp
                SetupData.Intensity = CopyData.Intensity
                SetupData.TimeFormat = CopyData.TimeFormat
                SetupData.DashVersion_Renamed = CopyData.DashVersion_Renamed
                SetupData.LeftGraph = CopyData.LeftGraph
                SetupData.RightGraph = CopyData.RightGraph

            Case IDTELLTALES

                For j = 0 To 15
                    SetupData.Telltales(j).Config_Renamed = CopyData.Telltales(j).Config_Renamed
                    SetupData.Telltales(j).Channel = CopyData.Telltales(j).Channel
                    SetupData.Telltales(j).EnableRPM = CopyData.Telltales(j).EnableRPM
                    SetupData.Telltales(j).MaskTime = CopyData.Telltales(j).MaskTime
                Next j
                SetupData.TellTaleRPM = CopyData.TellTaleRPM
                SetupData.TellTaleSpeed = CopyData.TellTaleSpeed
                SetupData.TellTaleFlag = CopyData.TellTaleFlag
                SetupData.TellTaleDelay = CopyData.TellTaleDelay

            Case IDQUALIFY

                For j = 0 To 7
                    SetupData.SplitDatums(j) = CopyData.SplitDatums(j)
                Next j
                SetupData.FastLapTime = CopyData.FastLapTime
                SetupData.QualifyMode = CopyData.QualifyMode
                SetupData.QualLEDTime = CopyData.QualLEDTime
                SetupData.MaximumSplits = CopyData.MaximumSplits

            Case IDLOGBOOK

                For j = 0 To 7
                    SetupData.Logbook(j).Channel = CopyData.Logbook(j).Channel
                    SetupData.Logbook(j).Limit = CopyData.Logbook(j).Limit
                    SetupData.Logbook(j).Config_Renamed = CopyData.Logbook(j).Config_Renamed
                Next j
                SetupData.EngineName = CopyData.EngineName
                SetupData.EngineNumber = CopyData.EngineNumber

            Case IDFUELCAL

                SetupData.TotalFuel = CopyData.TotalFuel
                SetupData.FuelTank = CopyData.FuelTank
                SetupData.GalsSegment = CopyData.GalsSegment
                SetupData.FuelCorrection = CopyData.FuelCorrection
                SetupData.FuelCalibration = CopyData.FuelCalibration
                SetupData.FuelChannel = CopyData.FuelChannel
                SetupData.CountMode = CopyData.CountMode

            Case IDDIGITALS

                For j = 0 To 7
                    SetupData.Digital(j).Type = CopyData.Digital(j).Type
                    SetupData.Digital(j).Circumference = CopyData.Digital(j).Circumference
                    SetupData.Digital(j).Teeth = CopyData.Digital(j).Teeth
                Next j

            Case IDTELEMETRY
                For j = 0 To 255
                Next j
                For k = 0 To 31
                    For j = 0 To 15
                    Next j
                Next k

            Case IDCOMMS
                For j = 0 To 15
                    SetupData.LCUOut(j) = CopyData.LCUOut(j)
                Next j
                SetupData.LCUOutBaud = CopyData.LCUOutBaud

            Case IDPOWER
                ' Same bound rule as in the copy: SetupData's length sets the count. A shorter
                ' CopyData.PowerSave stops the paste at ErrHandler with earlier elements already
                ' written.
                Limit = UBound(SetupData.PowerSave)
                For m = 0 To Limit
                    SetupData.PowerSave(m) = CopyData.PowerSave(m)
                Next m

        End Select

' As in the other routines, an error ends the sub here without any message.
ErrHandler:
    End Sub

End Module
