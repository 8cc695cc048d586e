' Exports the current lap of the selected outing to binary files, and applies the results of the
' calibration, constants and math dialogs. The two export routines read the same in-memory
' structure, modAnalysis.Folder(FID).File(CID), and use that file's StartTime/EndTime and each
' channel's Frequency to pick a sample range. The edit routines show a modal form and act only
' when it returns OK. The ECU and CAN routines then write slopes, intercepts and map types back
' into the outing's data file at fixed byte positions. The math routine resizes channel arrays and
' rebuilds the math channels. Each routine ends by redrawing the open windows.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing

Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a header of outing fields, then, from position 1024, one block per channel that is
    ''' Displayed in the current lap. Each block holds label, units, frequency, sample span, 72 zero
    ''' bytes and the calibrated samples.
    ''' </summary>
    Public Sub ExportBinaryData(ByRef FileName As String)

        ' Written unchanged after each channel's descriptor as a fixed 72-byte zero filler, so
        ' each block's sample data starts at a constant offset from its label.
        Dim dummy(71) As Byte

        On Error GoTo ERROR_HANDLER

        Dim Channel As Short
        Dim ChannelsToExp As Short
        Dim i As Integer
        Dim iEnd As Integer
        Dim iStart As Integer
        Dim j As Single
        Dim X As Short
        Dim fn As Short
        Dim ID As Short
        Dim Start As Integer
        Dim Last As Integer

        ID = modAnalysis.CID
        X = modAnalysis.Folder(modAnalysis.FID).File(ID).CurrentLap

        ' Deleting first matters because binary mode does not truncate an existing file, so a
        ' longer old export would leave trailing bytes.
        If (FileExists(FileName) = True) Then
            Kill(FileName)
        End If

        fn = FreeFile()
        FileOpen(fn, FileName, OpenMode.Binary)

        If (modAnalysis.Folder(modAnalysis.FID).File(ID).FileLoaded = True) Then

            'Dimension 1
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Driver)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Track)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Comment1)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Comment2)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Outing)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Session)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).StartLap)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).CurrentLap)
            ' The channel count is written after StartTime/EndTime, so it must be counted before
            ' those writes. It uses the same Displayed test as the data loop below, so the count
            ' matches the number of blocks written.
            ChannelsToExp = 0
            For Channel = 0 To modAnalysis.Folder(modAnalysis.FID).File(ID).TotalChannels - 1
                If (modAnalysis.Folder(modAnalysis.FID).File(ID).LapData(X).Channel(Channel).Displayed = True) Then
                    ChannelsToExp = ChannelsToExp + 1
                End If
            Next Channel
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).StartTime)
            FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).EndTime)
            FilePut(fn, ChannelsToExp)

            ' Seek is 1-based here, so the channel blocks start at a fixed position whatever the
            ' header length was.
            Seek(fn, 1024) 'Dimension 2
            For Channel = 0 To modAnalysis.Folder(modAnalysis.FID).File(ID).TotalChannels - 1
                If (modAnalysis.Folder(modAnalysis.FID).File(ID).LapData(X).Channel(Channel).Displayed = True) Then
                    ' The time window is converted to sample indices per channel because
                    ' frequencies differ. For example, StartTime 2, EndTime 5 and Frequency 100
                    ' give iStart 200 and iEnd 500.
                    iStart = modAnalysis.Folder(modAnalysis.FID).File(ID).StartTime * modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Frequency
                    iEnd = modAnalysis.Folder(modAnalysis.FID).File(ID).EndTime * modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Frequency
                    j = iEnd - iStart

                    FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Label)
                    FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Units)
                    FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Frequency)
                    ' j is iEnd - iStart (300 in the example), but the loop below is inclusive and
                    ' writes j + 1 samples (301).
                    FilePut(fn, j)
                    'Dimension 3
                    FilePut(fn, dummy)

                    For i = iStart To iEnd
                        FilePut(fn, modAnalysis.Folder(modAnalysis.FID).File(ID).LapData(X).Channel(Channel).CalData(i))
                    Next i

                End If
            Next Channel

        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Export")
        End If

' Reached both by falling through and on any error, so the file handle is closed on every path.
ERROR_HANDLER:
        FileClose(fn)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes each Displayed channel of the current lap as one matrix. The header is five integers:
    ''' 0, row count, 1 column, 0, and name length. The channel name and a null byte follow, then
    ''' each sample as a Double. This matches the MATLAB Level 4 MAT layout.
    ''' </summary>
    Public Sub ExportMatlabData(ByRef FileName As String)

        On Error GoTo ERROR_HANDLER

        Dim Channel As Short
        Dim ChannelsToExp As Short
        Dim i As Integer
        Dim b As Integer
        Dim Nul As Byte
        Dim iEnd As Integer
        Dim iStart As Integer
        Dim j As Double
        Dim k As Integer
        Dim X As Short
        Dim Temp As Single
        Dim Temp1 As Single
        Dim Samples As Single
        Dim fn As Short
        Dim ID As Short
        Dim Start As Integer
        Dim Last As Integer
        Dim Channame As String

        ID = modAnalysis.CID
        X = modAnalysis.Folder(modAnalysis.FID).File(ID).CurrentLap

        If (FileExists(FileName) = True) Then
            Kill(FileName)
        End If

        fn = FreeFile()
        FileOpen(fn, FileName, OpenMode.Binary)

        If (modAnalysis.Folder(modAnalysis.FID).File(ID).FileLoaded = True) Then

            For Channel = 0 To modAnalysis.Folder(modAnalysis.FID).File(ID).TotalChannels - 1
                If (modAnalysis.Folder(modAnalysis.FID).File(ID).LapData(X).Channel(Channel).Displayed = True) Then

                    Temp1 = modAnalysis.Folder(modAnalysis.FID).File(ID).StartTime
                    Temp = modAnalysis.Folder(modAnalysis.FID).File(ID).EndTime

                    ' Int floors before the Integer assignment, unlike the binary export. For
                    ' example, StartTime 1.5, EndTime 3.2 and Frequency 50 give iStart 75, iEnd
                    ' 160 and Samples 85.
                    iStart = Int(Temp1 * modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Frequency)
                    iEnd = Int(Temp * modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Frequency)
                    Samples = iEnd - iStart

                    b = 0
                    FilePut(fn, b)
                    ' Samples + 1 (86 in the example) matches the inclusive sample loop below.
                    k = Samples + 1
                    FilePut(fn, k)
                    b = 1
                    FilePut(fn, b)
                    b = 0
                    FilePut(fn, b)
                    ' The name length counts the right-trimmed label plus one for the null byte
                    ' written after the name.
                    b = Len(RTrim(modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Label)) + 1
                    FilePut(fn, b)
                    Channame = modGlobals.InsertUnderScore(modAnalysis.Folder(modAnalysis.FID).File(ID).Channel(Channel).Label)
                    FilePut(fn, Channame)

                    Nul = 0
                    FilePut(fn, Nul)

                    ' Samples are widened to Double through j so every value in the matrix is
                    ' written as 8 bytes.
                    For i = iStart To iEnd
                        j = modAnalysis.Folder(modAnalysis.FID).File(ID).LapData(X).Channel(Channel).CalData(i)
                        FilePut(fn, j)
                    Next i

                End If
            Next Channel

        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Export")
        End If

' Shared end point for success and error, so the file is always closed. Errors are not reported to
' the user.
ERROR_HANDLER:
        FileClose(fn)
        Exit Sub

    End Sub

    ''' <summary>
    ''' After the ECU calibration dialog returns OK, writes each qualifying channel's Slope and
    ''' Intercept into the outing's data file. It then resets the current-ID flags and redraws, so
    ''' open views pick up the new values.
    ''' </summary>
    Public Sub OpenECUEditWindow()

        Dim ECU As ECUCalRecord

        On Error GoTo ERROR_HANDLER

        Dim ceil As Single
        Dim fn As Short
        Dim foor As Single
        Dim i As Short
        Dim id As Integer
        Dim temp As Short

        ' Files whose SerialNumber is 9999 are refused before any dialog opens, and nothing is
        ' written.
        If (Folder(FID).File(CID).SerialNumber = 9999) Then
            MsgBox("Cannot edit calibration for a converted file", MsgBoxStyle.Exclamation, "Edit ECU Calibration")
            Exit Sub
        End If

        If (OutingLoaded(FID) = True) Then
            If (frmECUCal.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                Dim startAdd As Integer
                fn = FreeFile()
                FileOpen(fn, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
                startAdd = 15361
                For i = 0 To Folder(FID).File(CID).StandardChannels - 1
                    ' Only channels with ChannelID 128 or above have an ECU record. The slot index
                    ' is ChannelID - 128.
                    If (Folder(FID).File(CID).Channel(i).ChannelID >= 128) Then
                        ceil = Folder(FID).File(CID).Channel(i).Slope
                        foor = Folder(FID).File(CID).Channel(i).Intercept
                        temp = Folder(FID).File(CID).Channel(i).ChannelID - 128
                        ' Records are Len(ECU) bytes apart from position 15361. For example,
                        ' ChannelID 130 is written at 15361 + 2 * Len(ECU). Slope is written first
                        ' and Intercept second.
                        id = startAdd + (temp * Len(ECU))
                        Seek(fn, id)
                        FilePut(fn, ceil)
                        FilePut(fn, foor)
                    End If
                Next i
                FileClose(fn)

                ' Called only after the file is closed, so any reload reads the values just
                ' written.
                modAnalysis.ResetCurrentIDFlags()
                RedrawOpenWindows()
            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Edit ECU Calibration")
        End If

        Exit Sub
' fn is nonzero only once FreeFile has run, so the file is closed only if it was opened.
ERROR_HANDLER:
        If fn <> 0 Then FileClose(fn)
        MsgBox("Error updating calibrations", MsgBoxStyle.Exclamation, "ECU calibrations")
    End Sub

    ''' <summary>
    ''' Same flow as the ECU routine for channels with ChannelID 224 and above. It makes two passes
    ''' over the data file: slope/intercept records, then map types.
    ''' </summary>
    Public Sub OpenCANEditWindow()

        Dim CAN As expECUCalRecord

        On Error GoTo ERROR_HANDLER

        Dim ceil As Single
        Dim fn As Short
        Dim foor As Single
        Dim i As Short
        Dim id As Integer
        Dim maptype As Short
        Dim temp As Short

        If (Folder(FID).File(CID).SerialNumber = 9999) Then
            MsgBox("Cannot edit calibration for a converted file", MsgBoxStyle.Exclamation, "Edit CAN Calibration")
            Exit Sub
        End If

        If (OutingLoaded(FID) = True) Then
            If (frmCANCal.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Dim startAdd As Integer

                fn = FreeFile()
                FileOpen(fn, Folder(FID).File(CID).DataFileName, OpenMode.Binary)
                startAdd = 14849
                For i = 0 To Folder(FID).File(CID).StandardChannels - 1
                    If (Folder(FID).File(CID).Channel(i).ChannelID >= 224) Then
                        ceil = Folder(FID).File(CID).Channel(i).Slope
                        foor = Folder(FID).File(CID).Channel(i).Intercept
                        temp = Folder(FID).File(CID).Channel(i).ChannelID - 224
                        ' Records are Len(CAN) bytes apart from position 14849. For example,
                        ' ChannelID 226 is written at 14849 + 2 * Len(CAN).
                        id = startAdd + (temp * Len(CAN))
                        Seek(fn, id)
                        FilePut(fn, ceil)
                        FilePut(fn, foor)
                    End If
                Next i

                ' The second table holds one 2-byte Short CalType per channel. For example,
                ' ChannelID 226 is written at 15105 + 2 * 2 = 15109.
                startAdd = 15105
                For i = 0 To Folder(FID).File(CID).StandardChannels - 1
                    If (Folder(FID).File(CID).Channel(i).ChannelID >= 224) Then
                        maptype = Folder(FID).File(CID).Channel(i).CalType
                        temp = Folder(FID).File(CID).Channel(i).ChannelID - 224
                        id = startAdd + (temp * 2)
                        Seek(fn, id)
                        FilePut(fn, maptype)
                    End If
                Next i

                FileClose(fn)

                modAnalysis.ResetCurrentIDFlags()
                RedrawOpenWindows()
            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Edit CAN Calibration")
        End If

        Exit Sub
ERROR_HANDLER:
        If fn <> 0 Then FileClose(fn)
        MsgBox("Error updating calibrations", MsgBoxStyle.Exclamation, "CAN calibrations")
    End Sub

    ''' <summary>
    ''' After the constants dialog returns OK, clears the flags of every math channel in each loaded
    ''' file of the folder, then flags reports for refresh and redraws. It has no error handler.
    ''' </summary>
    Public Sub OpenEditConstantWindow()

        If (OutingLoaded(FID) = True) Then
            If (frmConstants.ShowDialog() = Windows.Forms.DialogResult.OK) Then

                Dim i As Short
                Dim Channel As Short
                Dim ch1 As Short
                Dim ch2 As Short

                ' File slots 0 to 15 are scanned, and only loaded ones are touched.
                For i = 0 To 15
                    If (Folder(FID).File(i).FileLoaded = True) Then

                        ' Math channels start two past the standard channels. The inclusive range
                        ' covers MathChannels + 1 indices.
                        ch1 = Folder(FID).File(i).StandardChannels + 2
                        ch2 = ch1 + modMath.MathChannels

                        For Channel = ch1 To ch2
                            ResetChannelFlags(i, Channel)
                        Next Channel

                    End If
                Next i

                Folder(FID).RefreshReports = True
                RedrawOpenWindows()

            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Edit Constants")
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' After the math dialog returns OK, rebuilds the math channels for every loaded file. The
    ''' order matters: parse the strings once, resize the arrays, create, process, convert and
    ''' enable the channels, then clear the per-lap cached state.
    ''' </summary>
    Public Sub OpenEditMathWindow()


        On Error GoTo ERROR_HANDLER

        Dim i As Short
        Dim Channel As Short
        Dim LAP As Short
        Dim Max1 As Short

        If (OutingLoaded(FID) = True) Then
            If (frmEditMath.ShowDialog() = Windows.Forms.DialogResult.OK) Then


                ' Runs once before the file loop, because modMath.MathChannels, used for every
                ' file's sizing, comes from this step.
                modMath.ProcessMathStrings()

                For i = 0 To 15
                    If (Folder(FID).File(i).FileLoaded = True) Then

                        ' For example, 20 standard channels and 3 math channels give TotalChannels
                        ' 25. Math channels then occupy indices 22 to 25.
                        Folder(FID).File(i).TotalChannels = Folder(FID).File(i).StandardChannels + 2 + modMath.MathChannels
                        ReDim Preserve Folder(FID).File(i).MathFn(modMath.MathChannels)

                        For LAP = 0 To Folder(FID).File(i).LapCount
                            ' ReDim Preserve keeps the existing standard-channel data while
                            ' growing or shrinking to the new math count. The arrays must be
                            ' resized before CreateMathChannels and ProcessChannels index into
                            ' them.
                            ReDim Preserve Folder(FID).File(i).LapData(LAP).Channel(Folder(FID).File(i).TotalChannels)
                        Next LAP

                        ReDim Preserve Folder(FID).File(i).Channel(Folder(FID).File(i).TotalChannels)

                        modMath.CreateMathChannels(i)
                        modAnalysis.ProcessChannels(i, Folder(FID).File(i).StandardChannels + 2, Folder(FID).File(i).TotalChannels)
                        modMath.ConvertMathStrings(i)
                        modMath.EnableMathChannels(i)

                        Max1 = Folder(FID).File(i).StandardChannels + 2

                        For Channel = Max1 To Max1 + modMath.MathChannels

                            ' Clearing Loaded, FFTloaded and MinMaxAvg forces these channels to be
                            ' recomputed on the next draw. The color is copied from the channel
                            ' definition.
                            For LAP = 0 To Folder(FID).File(i).LapCount - 1
                                Folder(FID).File(i).LapData(LAP).Channel(Channel).Loaded = False
                                Folder(FID).File(i).LapData(LAP).Channel(Channel).FFTloaded = False
                                Folder(FID).File(i).LapData(LAP).Channel(Channel).TimeMMA.MinMaxAvg = False
                                Folder(FID).File(i).LapData(LAP).Channel(Channel).Color = Folder(FID).File(i).Channel(Channel).ChlColor
                            Next LAP

                        Next Channel

                    End If
                Next i

                Folder(FID).RefreshReports = True
                RedrawOpenWindows()

            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Edit Math")
        End If

        Exit Sub

' Shows the runtime error text so a failing math expression or resize can be identified.
ERROR_HANDLER:
        Dim strError As String = Err.Description
        MsgBox("Error updating math channels: " & strError, MsgBoxStyle.Exclamation, "Edit Math")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Uses the same converted-file and loaded-outing guards as the calibration editors.
    ''' </summary>
    Public Sub OpenZeroChannels()
        If (Folder(FID).File(CID).SerialNumber = 9999) Then
            MsgBox("Cannot zero channels for a converted file", MsgBoxStyle.Exclamation, "Zero Channels")
            Exit Sub
        End If

        If (OutingLoaded(FID) = True) Then
            ' Windows are redrawn only when the offset dialog returns OK.
            If (frmCalOffset.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                RedrawOpenWindows()
            End If
        Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Zero Channels")
        End If
    End Sub

End Class
