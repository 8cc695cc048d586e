' Edits a list of math channels, each a name plus an expression string. It works on copies
' (TempMathData, TempMathChannels) taken from MathData when the form loads, and writes them back
' only through SaveMathChanges. Four list boxes hold channels, word functions, symbol operators
' and constants, and a double-click inserts the item at the caret. ValidateString checks and
' respaces the text before moving to another channel, defining a new one or saving. Math channel i
' owns tmpChannel slot 192 + i, and BoolDirty marks unsaved edits so that closing asks whether to
' save.
Option Explicit On

Imports System
Imports System.Windows.Forms

Friend Class frmOBMath
	Inherits System.Windows.Forms.Form


	Dim CurrentFunction As Short
       ''' <summary>
       ''' Index into TempMathData of the channel being edited; -1 means no channel, and
       ''' LoadMathChannel sets it whenever the working list is empty.
       ''' </summary>
       Dim CurrentMathChannel As Short
       ''' <summary>
       ''' Upper-case prefix typed into the channel list; LoadChannels shows only labels starting
       ''' with it, or every label when it is empty.
       ''' </summary>
       Dim SortKey As String
       ''' <summary>
       ''' Set by any edit, delete or import, and cleared only by a successful save or by reloading
       ''' the form.
       ''' </summary>
       Dim BoolDirty As Boolean
       ''' <summary>
       ''' Once set from the alert's don't-ask option, ValidateString takes its Else branch even on
       ''' a syntax error, so invalid text is accepted and stored as if valid.
       ''' </summary>
       Dim MathDoNotWarn As Boolean


       ''' <summary>
       ''' Draws a title line, then one line per working channel 20 units apart; channel 3 named
       ''' SPEED with text A+B prints as SPEED[003] = A+B.
       ''' </summary>
       Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

           On Error GoTo PrintError

           Dim prtFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
           Dim lpfn As String
           Dim NextLine As Integer
           Dim i As Short
           Dim ln As String

           NextLine = 10

           lpfn = MathDirectory & "\OBMATH.DEF"

           e.Graphics.DrawString(lpfn, prtFont, Brushes.Black, 10, CType(NextLine, Single))

           NextLine = NextLine + 30

           For i = 0 To TempMathChannels - 1

               ln = RTrim(TempMathData(i).Name) & "[" & Format(i, "000") & "] = " & TempMathData(i).MathString

               e.Graphics.DrawString(ln, prtFont, Brushes.Black, 10, CType(NextLine, Single))

               NextLine = NextLine + 20

           Next i

           prtFont.Dispose()

           Exit Sub

PrintError:

           ' A drawing error stops output at that point; the font is released before the message
           ' appears.
           If Not prtFont Is Nothing Then prtFont.Dispose()
           MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing")

       End Sub
	
	
	''' <summary>
	''' Returns True only when the working copies were committed. A failed validation leaves every
	''' global untouched and returns False, which is how the closing handler keeps the form open.
	''' </summary>
	Function SaveMathChanges() As Boolean
		
		Dim i As Short
		Dim OK As Boolean
		Dim Valid As Boolean
		
		OK = False
		
		' OrElse skips validation, and so any warning dialog, when no channel is shown.
		Valid = (CurrentMathChannel = -1) OrElse ValidateString()
		
		If Valid Then
			' All 32 slots from 192 to 223 are disabled first, and only those backing a surviving
			' channel are re-enabled below, so slots of deleted channels end up disabled.
			For i = 0 To 31
	               tmpChannel(192 + i).Enabled = False
			Next i
		End If
		
		If CurrentMathChannel <> -1 Then
			If Valid Then
				OBMathChannels = TempMathChannels
				For i = 0 To OBMathChannels - 1
					MathData(i) = TempMathData(i)
                       ' Builds the display form from the name and index, e.g. SPEED at index 5
                       ' gives SPEED[005] = expression.
                       MathData(i).FullString = RTrim(MathData(i).Name) & "[" & Format(i, "000") & "] = " & MathData(i).MathString
                       tmpChannel(192 + i).Enabled = True
				Next i
				
				SaveOBMathChannels()
				BoolDirty = False
				MathChanged = True
				OK = True
			End If
			
		Else
			' With no channel shown the working list is empty, so a count of zero is saved.
			OBMathChannels = 0
			SaveOBMathChannels()
			BoolDirty = False
			MathChanged = True
			OK = True
		End If
		
		SaveMathChanges = OK
		
	End Function
	
	
       ''' <summary>
       ''' Rebuilds the channel list from every enabled slot in 0 to 1023 whose label matches
       ''' SortKey, then selects the first entry.
       ''' </summary>
       Sub LoadChannels()


           On Error GoTo LoadChannelsErr


           Dim i As Short

           lstFunction0.Items.Clear()

           For i = 0 To 1023

               ' The label is upper-cased before comparing, so SortKey TE matches temp1. An empty
               ' SortKey takes zero characters, which also equals the empty key.
               If tmpChannel(i).Enabled And (UCase(Microsoft.VisualBasic.Left(tmpChannel(i).Label, Len(SortKey))) = SortKey Or SortKey = "") Then

                   lstFunction0.Items.Add(tmpChannel(i).Label)

               End If

           Next i

           If lstFunction0.Items.Count > 0 Then

               lstFunction0.SelectedIndex = 0

           End If

           Exit Sub

' A runtime error ends the fill quietly, leaving whatever entries were already added.
LoadChannelsErr:

       End Sub

	
	''' <summary>
	''' Callers must set CurrentMathChannel to a valid index first whenever the count is positive.
	''' With no channels it resets the index to -1 and disables the text box and the channel menus.
	''' </summary>
	Sub LoadMathChannel()
		
		If TempMathChannels > 0 Then
			
			txtMath.Text = TempMathData(CurrentMathChannel).MathString
			txtMath.Enabled = True
			mnuSelectChannel.Enabled = True
			mnuNextChannel.Enabled = True
			mnuPreviousChannel.Enabled = True
			mnuDelete.Enabled = True
			mnuMathString.Enabled = True
			
		Else
			
			txtMath.Text = ""
			txtMath.Enabled = False
			CurrentMathChannel = -1
			mnuSelectChannel.Enabled = False
			mnuNextChannel.Enabled = False
			mnuPreviousChannel.Enabled = False
			mnuDelete.Enabled = False
			mnuMathString.Enabled = False
			
		End If
		
		UpdateStatusBar()
		
	End Sub
	
	
       Sub UpdateStatusBar()

           If CurrentMathChannel <> -1 Then

               stbMath.Items(0).Text = "ID : " & Format(CurrentMathChannel, "000")
               stbMath.Items(1).Text = "Name : " & TempMathData(CurrentMathChannel).Name
               txtChannel.Text = TempMathData(CurrentMathChannel).Name

           Else

               ' With no channel the raw index is shown unpadded, as ID : -1.
               stbMath.Items(0).Text = "ID : " & CurrentMathChannel
               stbMath.Items(1).Text = "Name : None Defined"

               txtChannel.Text = "None Defined"

           End If

       End Sub
	
	''' <summary>
	''' Scans the first line of txtMath one character at a time while rewriting it in place. Spaces
	''' are removed, recognized operators are surrounded by spaces, and channel and constant names
	''' take their stored spelling. Each error is recorded, scanning goes on, and the last message
	''' wins. It returns True and stores the rewritten text on success; after a warning or a runtime
	''' error it returns the default False.
	''' </summary>
	Function ValidateString() As Boolean
		
		On Error GoTo ValidateError
		
		Dim i As Short
		Dim n As Short
		Dim m As Short
		Dim Braces As Short
		Dim ln As String
		Dim ch As String
		Dim Text As String = ""
		Dim strTemp() As String
		Dim SyntaxError As Boolean
		
		ln = RTrim(LTrim(txtMath.Text))
		
		' Only the text before the first carriage return is checked and kept.
		m = InStr(ln, Chr(13))
		
		If m > 0 Then ln = Microsoft.VisualBasic.Left(ln, m - 1)
		
		' Empty text passes without changing the stored string.
		If ln = "" Then
			ValidateString = True
			Exit Function
		End If
		
		n = 1
		
		Do
			
			ch = Mid(ln, n, 1)
			
			Select Case UCase(ch)
				
				Case " "
					
					m = n
					' The space is cut out and n is left unchanged, so the character that moves
					' into position n is examined next; 2 *3 becomes 2*3 with n still 2.
					ln = RTrim(Microsoft.VisualBasic.Left(ln, m - 1)) & LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - m))
					
				Case "(", ")"
					
					m = n
					n = n + 1
					
				' A period must be followed by a digit, so .5 passes and 5. fails; Exit Do skips
				' the rest of the scan but the bracket count below still runs.
				Case "."
					
					m = n + 1
					
					If Mid(ln, m, 1) < "0" Or Mid(ln, m, 1) > "9" Then
						
						SyntaxError = True
						Text = "Illegal character in math string"
						Exit Do
						
					End If
					
					n = n + 1
					
				Case "0" To "9"
					
					n = n + 1
					
				' A letter is matched first against word operators 0 to 16, then constants, then
				' every channel label, and the first name that starts exactly at n and passes
				' ValidNextChr is taken.
				Case "A" To "Z"
					
					For i = 0 To 16
						
						ch = RTrim(Operator_Renamed(i))
						
						' The search starts at n and ignores case; m = n means the name begins at
						' the current character.
						m = InStr(n, UCase(ln), UCase(ch))
						If m = n Then
							If ValidNextChr(ln, m, ch) Then 'an operator was element
								strTemp = New String() {Microsoft.VisualBasic.Left(ln, m - 1), " ", ch, " ", LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - m - Len(ch) + 1))}
								
								ln = String.Concat(strTemp)
								' For a 3-character operator found at n = 4, a space is inserted
								' before it so it spans 5 to 7, a space follows at 8, and n
								' becomes 4 + 3 + 2 = 9, the first character after it.
								n = m + Len(ch) + 2
								GoTo NextCharacter
							End If
						End If
						
					Next i
					
					For i = 0 To OnboardConstants - 1
						
						ch = RTrim(oConstant(i).Label)
						
						m = InStr(n, UCase(ln), UCase(ch))
						If m = n Then 'we found a constant
							If ValidNextChr(ln, m, ch) Then
								' The typed name is replaced by the stored label and the following
								' text is left-trimmed; temp1+2 with label TEMP1 becomes TEMP1+2
								' and n moves to 1 + 5 = 6.
								ln = Microsoft.VisualBasic.Left(ln, m - 1) & ch & LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - m - Len(ch) + 1))
								n = m + Len(ch)
								GoTo NextCharacter
							End If
						End If
						
					Next i
					
					For i = 0 To 1023
						
						ch = RTrim(tmpChannel(i).Label)
						
						m = InStr(n, UCase(ln), UCase(ch))
						If m = n Then 'we found a channel
							If ValidNextChr(ln, m, ch) Then
								ln = Microsoft.VisualBasic.Left(ln, m - 1) & ch & LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - m - Len(ch) + 1))
								n = m + Len(ch)
								GoTo NextCharacter 'a channel name found
							End If
						End If
					Next i
					
					' No name matched, so the error is recorded and the scan moves on by one
					' letter, trying the rest of the word from its next character.
					SyntaxError = True
                       Text = "Undefined channel or constant in math string"
					n = n + 1
					
				Case Else
					
					' Other characters are matched only against operators 17 and up, with a
					' case-sensitive search, and are spaced the same way as word operators.
					For i = 17 To NumberOperators
						ch = RTrim(Operator_Renamed(i))
						
						m = InStr(n, ln, ch)
						If m = n Then ' we found something

                               strTemp = New String() {Microsoft.VisualBasic.Left(ln, m - 1), " ", ch, " ", LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - m - Len(ch) + 1))}

                               ln = String.Concat(strTemp)
							n = m + Len(ch) + 2
							GoTo NextIteration
							
						End If
						
					Next i
					
					SyntaxError = True
					Text = "Unrecognized operator in math string"
					n = n + 1
					
			End Select
' Both labels sit just before the loop test, which uses the current length of the rewritten text.
NextCharacter: 
NextIteration: 
		Loop While n <= Len(ln)
		
		
		' Only the net count of brackets is compared, so the text passes whenever the number of (
		' equals the number of ).
		For i = 1 To Len(ln)
			
			If Mid(ln, i, 1) = "(" Then Braces = Braces + 1
			If Mid(ln, i, 1) = ")" Then Braces = Braces - 1
			
		Next i
		
		If Braces <> 0 Then
			SyntaxError = True
			Text = "Parenthesis error in math string"
		End If
		
           ' With warnings suppressed a syntax error falls to the Else branch and the text is
           ' accepted.
           If SyntaxError And Not MathDoNotWarn Then

               Alert.Caption = "Validate Math"
               Alert.Label = "WARNING : " & Text

               frmAlert.ShowDialog()

               If Alert.DontAsk Then MathDoNotWarn = True

               ' Focus returns to the text box and the function returns False, so callers stay on
               ' the current channel.
               txtMath.Focus()

               Exit Function

           Else

               txtMath.Text = ln
               ' The rewritten text goes straight into the working copy, so a later save picks it
               ' up.
               TempMathData(CurrentMathChannel).MathString = txtMath.Text
               ValidateString = True
               Application.DoEvents()

           End If

           Exit Function

' A runtime error returns False with no message.
ValidateError:

       End Function
	
       ''' <summary>
       ''' The new channel takes tmpChannel slot 192 + current count. The slot number goes to
       ''' frmNewOBMath through NumericValue, and the dialog's ReturnValue and ReturnString bring
       ''' back the outcome and the name.
       ''' </summary>
       Sub NewMathChannel()

           Dim NewChannel As Short

           NewChannel = CType(192 + TempMathChannels, Short)

           NumericValue = NewChannel

           frmNewOBMath.ShowDialog()

           If ReturnValue Then


               txtMath.Text = ""
               txtMath.Enabled = True
               txtMath.Focus()

               ' New channel defined

               tmpChannel(NewChannel).Label = ReturnString
               tmpChannel(NewChannel).DataLength = 4

               tmpChannel(NewChannel).Enabled = True
               SaveConfiguration(NewChannel)

               TempMathData(TempMathChannels).Name = tmpChannel(NewChannel).Label
               ' The count grows first, so the new entry becomes the current channel as the last
               ' index.
               TempMathChannels = CType(TempMathChannels + 1, Short)
               CurrentMathChannel = CType(TempMathChannels - 1, Short)

               TempMathData(CurrentMathChannel).MathString = ""

               ' LoadMathChannel refreshes the editor and menus; LoadChannels must follow because
               ' the new label is now enabled and belongs in the channel list.
               LoadMathChannel()

               LoadChannels()
           End If


       End Sub


       '== Event Handling ===================================================

       Private Sub cmdChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChannel.Click

           Dim ValidString As Boolean

           ' The current text must validate before switching; the dialog sets SelectedChannel to
           ' -1 when nothing was picked.
           ValidString = ValidateString()

           If ValidString Then

               frmChlOBMath.ShowDialog()

               If SelectedChannel <> -1 Then

                   CurrentMathChannel = SelectedChannel
                   txtMath.Text = TempMathData(CurrentMathChannel).MathString
                   UpdateStatusBar()

               End If

           End If

       End Sub

       Private Sub frmOBMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

           Dim KeyCode As Short = eventArgs.KeyCode
           ' Dividing KeyData by &H10000 brings the modifier flags down to 1 for Shift, 2 for
           ' Control and 4 for Alt.
           Dim Shift As Short = eventArgs.KeyData \ &H10000

           Select Case KeyCode

               ' Arrow keys (37 to 40), Tab and Return are deliberately ignored; only Escape
               ' closes the form.
               Case 37, 39, 40, 38, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return

               Case System.Windows.Forms.Keys.Escape

                   Me.Close()

           End Select

       End Sub

       Private Sub frmOBMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

           Dim c As Short
           Dim I As Short

           SortKey = ""

           ' The working copies start as copies of the saved globals, so edits stay local until
           ' SaveMathChanges.
           TempMathChannels = OBMathChannels

           For c = 0 To TempMathChannels - 1
               TempMathData(c) = MathData(c)
               TempMathLabels(c) = MathData(c).Name
           Next c

           ' Index 0 is assumed, and LoadMathChannel turns it into -1 when there are no channels.
           CurrentMathChannel = 0
           LoadMathChannel()

           LoadChannels()

           ' Operators 0 to 16 are listed with a ( ) suffix as functions, and double-clicking one
           ' inserts that suffix too; operators 17 and up are listed bare.
           For I = 0 To 16

               lstFunction1.Items.Add(Operator_Renamed(I) & " ( )")

           Next I

           For I = 17 To NumberOperators
               lstFunction2.Items.Add(Operator_Renamed(I))
           Next I

           For I = 0 To OnboardConstants - 1
               lstFunction3.Items.Add(oConstant(I).Label)
           Next I

           CurrentFunction = 0

           ' All flags start clear, because none of the loading calls above counts as an edit.
           MathChanged = False
           BoolDirty = False
           MathDoNotWarn = False

       End Sub

       Private Sub frmOBMath_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

           ' Cancel is copied out and written back at the end, so only a failed save keeps the
           ' form open.
           Dim Cancel As Boolean = eventArgs.Cancel
           Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason


           If BoolDirty Then

               If MsgBox("Save Math Changes ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save Math") = MsgBoxResult.Yes Then

                   ' A save that fails validation cancels the close.
                   If Not SaveMathChanges() Then Cancel = True

               Else

                   ' Declining the save clears MathChanged so that the discarded edits are not
                   ' reported as changes.
                   MathChanged = False

               End If

           End If

           eventArgs.Cancel = Cancel
       End Sub

       Private Sub lstFunction0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction0.SelectedIndexChanged

           Dim Index As Short = lstFunction0.SelectedIndex

           If Index <> -1 Then

               stbMath.Items(2).Text = Convert.ToString(lstFunction0.Items(Index))

           End If

       End Sub

       Private Sub lstFunction1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction1.SelectedIndexChanged

           Dim Index As Short = lstFunction1.SelectedIndex

           If Index <> -1 Then

               stbMath.Items(2).Text = Convert.ToString(lstFunction1.Items(Index))

           End If

       End Sub

       Private Sub lstFunction2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction2.SelectedIndexChanged

           Dim Index As Short = lstFunction2.SelectedIndex
           Dim txt As String

           If Index <> -1 Then

               ' The status panel shows the operator followed by its description from
               ' FnDescription in brackets.
               txt = Convert.ToString(lstFunction2.Items(Index)) & " (" & FnDescription(CStr(lstFunction2.Items(Index))) & ")"

               stbMath.Items(2).Text = txt

           End If

       End Sub

       Private Sub lstFunction3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunction3.SelectedIndexChanged

           Dim Index As Short = lstFunction3.SelectedIndex

           If Index <> -1 Then

               stbMath.Items(2).Text = Convert.ToString(lstFunction3.Items(Index))

           End If

       End Sub

       ''' <summary>
       ''' Typing while the channel list has focus builds SortKey and refilters the list on each
       ''' key.
       ''' </summary>
       Private Sub lstFunction0_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstFunction0.KeyDown

           Dim KeyCode As Short = eventArgs.KeyCode
           Dim Shift As Short = eventArgs.KeyData \ &H10000

           Application.DoEvents()

           Select Case KeyCode

               Case 37, 39, 40, 38, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return


               Case System.Windows.Forms.Keys.Escape

                   Me.Close()

               Case System.Windows.Forms.Keys.Back

                   ' Backspace drops the last character of the filter, and does nothing when the
                   ' filter is empty.
                   If Len(SortKey) > 0 Then

                       SortKey = Microsoft.VisualBasic.Left(SortKey, Len(SortKey) - 1)

                       LoadChannels()

                   End If

               Case 189

                   ' Shift And 7 = 1 means Shift alone among Shift, Control and Alt; only then
                   ' does key 189 add an underscore.
                   If (Shift And 7) = 1 Then

                       SortKey = SortKey & "_"

                       LoadChannels()

                   End If

               Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space

                   ' Key codes A to Z equal the upper-case character codes, so SortKey stays upper
                   ' case to match the upper-cased labels in LoadChannels.
                   SortKey = SortKey & Chr(KeyCode)

                   LoadChannels()

               Case Else

           End Select


       End Sub

       Private Sub lstFunction0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction0.DoubleClick

           Dim Index As Short

           ' Inserting needs both a current channel and a selected item.
           If CurrentMathChannel <> -1 And lstFunction0.SelectedIndex <> -1 Then

               Index = CType(lstFunction0.SelectedIndex, Short)

               ' The item goes in at the caret: text A+ with the caret at 2 and item TEMP1 becomes
               ' A+TEMP1. RTrim removes trailing spaces from the inserted item plus the rest of
               ' the text.
               txtMath.Text = Microsoft.VisualBasic.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(CStr(lstFunction0.Items(Index)) & Microsoft.VisualBasic.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))

               ' The caret moves to the end of the whole text, not just past the insertion.
               txtMath.SelectionStart = Len(txtMath.Text)

               ' The working copy is updated at once, without validation; checking waits until the
               ' user leaves the channel or saves.
               TempMathData(CurrentMathChannel).MathString = txtMath.Text

               BoolDirty = True

           End If

       End Sub

       ''' <summary>
       ''' Works like the channel-list double-click, inserting the function name with its ( )
       ''' suffix.
       ''' </summary>
       Private Sub lstFunction1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction1.DoubleClick

           Dim Index As Short


           If CurrentMathChannel <> -1 And lstFunction1.SelectedIndex <> -1 Then

               Index = CType(lstFunction1.SelectedIndex, Short)

               txtMath.Text = Microsoft.VisualBasic.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(CStr(lstFunction1.Items(Index)) & Microsoft.VisualBasic.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))

               txtMath.SelectionStart = Len(txtMath.Text)

               TempMathData(CurrentMathChannel).MathString = txtMath.Text

               BoolDirty = True

           End If

       End Sub

       ''' <summary>
       ''' Works like the channel-list double-click, inserting the operator text.
       ''' </summary>
       Private Sub lstFunction2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction2.DoubleClick

           Dim Index As Short


           If CurrentMathChannel <> -1 And lstFunction2.SelectedIndex <> -1 Then

               Index = CType(lstFunction2.SelectedIndex, Short)

               txtMath.Text = Microsoft.VisualBasic.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(CStr(lstFunction2.Items(Index)) & Microsoft.VisualBasic.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))

               txtMath.SelectionStart = Len(txtMath.Text)

               TempMathData(CurrentMathChannel).MathString = txtMath.Text

               BoolDirty = True

           End If

       End Sub

       ''' <summary>
       ''' Works like the channel-list double-click, inserting the constant label.
       ''' </summary>
       Private Sub lstFunction3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction3.DoubleClick

           Dim Index As Short


           If CurrentMathChannel <> -1 And lstFunction3.SelectedIndex <> -1 Then

               Index = CType(lstFunction3.SelectedIndex, Short)

               txtMath.Text = Microsoft.VisualBasic.Left(txtMath.Text, txtMath.SelectionStart) & RTrim(CStr(lstFunction3.Items(Index)) & Microsoft.VisualBasic.Right(txtMath.Text, Len(txtMath.Text) - txtMath.SelectionStart))

               txtMath.SelectionStart = Len(txtMath.Text)

               TempMathData(CurrentMathChannel).MathString = txtMath.Text

               BoolDirty = True

           End If

       End Sub

       Private Sub lstFunction0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction0.Leave

           ' Clears the highlight when focus leaves, so a later double-click needs a new
           ' selection.
           If lstFunction0.SelectedIndex <> -1 Then lstFunction0.SetSelected(lstFunction0.SelectedIndex, False)

       End Sub

       Private Sub lstFunction1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction1.Leave

           If lstFunction1.SelectedIndex <> -1 Then lstFunction1.SetSelected(lstFunction1.SelectedIndex, False)

       End Sub


       Private Sub lstFunction2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction2.Leave

           If lstFunction2.SelectedIndex <> -1 Then lstFunction2.SetSelected(lstFunction2.SelectedIndex, False)

       End Sub

       Private Sub lstFunction3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFunction3.Leave

           If lstFunction3.SelectedIndex <> -1 Then lstFunction3.SetSelected(lstFunction3.SelectedIndex, False)

       End Sub
	
	Public Sub mnuChannelParameters_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuChannelParameters.Click
		
	End Sub
	
	Public Sub mnuChannels_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuChannels.Click
		
		' Checked each time the menu opens; once there are 32 channels (indices 0 to 31), defining
		' a new one is disabled, matching the 32 slots SaveMathChanges manages.
		If TempMathChannels > 31 Then
			
			mnuDefineNew.Enabled = False
			
		Else
			
			mnuDefineNew.Enabled = True
			
		End If
		
	End Sub
	
	Public Sub mnuDefineNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDefineNew.Click
		
		Dim ValidString As Boolean
		
           ' The current text must validate before a new channel replaces it in the editor; with
           ' no channel shown, there is nothing to check.
           If CurrentMathChannel <> -1 Then

               ValidString = ValidateString()

               If ValidString Then NewMathChannel()

           Else

               NewMathChannel()
               
           End If

	End Sub
	
	Public Sub mnuDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDelete.Click
		
		Dim i As Short
		
		If CurrentMathChannel <> -1 Then
			
			' Later entries shift down one place over the current one; the last entry is left in
			' place but falls outside the reduced count.
			For i = CurrentMathChannel To TempMathChannels - 2
				TempMathData(i) = TempMathData(i + 1)
				TempMathLabels(i) = TempMathLabels(i + 1)
			Next i
			
			TempMathChannels = CType(TempMathChannels - 1, Short)
			' The editor returns to the first channel, and LoadMathChannel switches to the
			' no-channel state if the list became empty.
			CurrentMathChannel = 0
			LoadMathChannel()
			BoolDirty = True
			
		End If

	End Sub
	
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		
		' MathChanged is cleared before closing; if the closing handler still saves the edits,
		' SaveMathChanges sets it again.
		MathChanged = False
		Me.Close()
	End Sub
	
	Public Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
		
		Dim i As Short
		Dim fn As String
		Dim FileNo As Short
		Dim t As String
		Dim j As Short
		
		' Names are handed to frmChlExport through TempLabels. It reports through ChannelChanged,
		' and ReturnArray holds the chosen indices, of which entries 0 to UBound - 1 are written.
		TempChannels = TempMathChannels
		For i = 0 To TempChannels - 1
			TempLabels(i) = TempMathData(i).Name
		Next i
		
		frmChlExport.ShowDialog()
		
           If ChannelChanged Then

               ' The error handler covers only the file steps after the selection dialog.
               On Error GoTo ErrHandler

               frmMDIForm.CMDialog1Save.OverwritePrompt = True
               frmMDIForm.CMDialog1Save.InitialDirectory = SetupDirectory
               frmMDIForm.CMDialog1Save.Title = "Export Math"
               frmMDIForm.CMDialog1Save.Filter = "Export Math (*.TXT)|*.TXT"
               frmMDIForm.CMDialog1Save.FileName = ""

               If frmMDIForm.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.OK Then

                   fn = frmMDIForm.CMDialog1Save.FileName
                   FileNo = CType(FreeFile, Short)

                   ' An existing file is deleted first, then rewritten with a header line and one
                   ' name = expression line per chosen channel.
                   If FileExists(fn) Then

                       Kill(fn)

                   End If

                   FileOpen(FileNo, fn, OpenMode.Output)

                   t = "[Export Math Channels]"

                   PrintLine(FileNo, t)

                   For j = 0 To UBound(ReturnArray) - 1

                       i = ReturnArray(j)

                       t = RTrim(TempMathData(i).Name) & " = " & RTrim(TempMathData(i).MathString)

                       PrintLine(FileNo, t)

                   Next j

                   FileClose(FileNo)

               End If

           End If

		Exit Sub
		
ErrHandler: 
		
		Select Case Err.Number
			
			' Error 76 resets the current directory and resumes at the next statement. Any
			' other error shows a message, closes the file and ends the export.
			Case 76 'Path not found
				
				ChDir(My.Application.Info.DirectoryPath)
				Resume Next
				
			Case Else
				
				MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Export Math")
				If FileNo > 0 Then FileClose(FileNo)
				
		End Select

	End Sub
	
	Public Sub mnuImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImport.Click

           Dim NewMath As Boolean
           Dim TempMathN As Short
           Dim ch As Short
           Dim FileNo As Short
           Dim Txt As String
           Dim i As Short
           Dim n As Short
           Dim m As Short
           Dim s As Short
           Dim ln As String

           On Error GoTo ErrHandler

           frmMDIForm.CMDialog1Open.ShowReadOnly = False
           frmMDIForm.CMDialog1Open.InitialDirectory = SetupDirectory
           frmMDIForm.CMDialog1Open.FileName = ""
           frmMDIForm.CMDialog1Open.Title = "Import Math"
           frmMDIForm.CMDialog1Open.Filter = "Import Math (*.TXT)|*.TXT"

           If frmMDIForm.CMDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK Then

               Txt = frmMDIForm.CMDialog1Open.FileName
               FileNo = CType(FreeFile, Short)

               FileOpen(FileNo, Txt, OpenMode.Input)

               ' The header must contain Export Math, matching the first line that the export
               ' writes.
               ln = LineInput(FileNo) 'Get the first line

               If InStr(ln, "Export Math") > 0 Then

                   s = 0

                   ' At most 257 further records are read, and the loop ends early at end of file.
                   For i = 0 To 256

                       If Not EOF(FileNo) Then

                           ' Input reads one delimited field, not a whole line, so a comma inside
                           ' an expression ends the field there.
                           Input(FileNo, ln)

                           ' Records without = are skipped; SPEED = A*2 gives name SPEED and
                           ' expression A*2, split at the first = and trimmed.
                           TempMathN = CType(InStr(ln, "="), Short)

                           If ln = "" Then

                           ElseIf TempMathN > 0 Then

                               TempLabels(s) = RTrim(Microsoft.VisualBasic.Left(ln, TempMathN - 1))
                               TempMath(s) = (LTrim(Microsoft.VisualBasic.Right(ln, Len(ln) - TempMathN)))
                               s = CType(s + 1, Short)

                           End If

                       Else

                           GoTo EndOfRead

                       End If

                   Next i

EndOfRead:

                   TempChannels = s

                   frmChlExport.ShowDialog()

                   If ChannelChanged Then

                       For n = 0 To UBound(ReturnArray) - 1

                           ch = CType(ReturnArray(n), Short)

                           NewMath = True

                           For m = 0 To TempMathChannels - 1

                               ' A name that already exists is never added again; it is only
                               ' overwritten, and only if the user agrees.
                               If RTrim(TempLabels(ch)) = RTrim(TempMathData(m).Name) Then

                                   If MsgBox("Channel  " & Chr(34) & TempLabels(ch) & Chr(34) & "  exists. Overwrite existing channel ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Import Math") = MsgBoxResult.Yes Then

                                       TempMathData(m).MathString = TempMath(ch)
                                       ' When the overwritten channel is the one shown, the editor
                                       ' is refreshed too.
                                       If m = CurrentMathChannel Then txtMath.Text = TempMath(ch)

                                   End If

                                   NewMath = False

                                   Exit For

                               End If

                           Next m

                           ' Without an existing match, a channel is added only while fewer than
                           ' 32 exist; further selections are skipped without a message.
                           If NewMath And TempMathChannels <= 31 Then

                               ' The new channel claims slot 192 + current count, the same way
                               ' NewMathChannel does.
                               i = CType(192 + TempMathChannels, Short)

                               tmpChannel(i).Label = TempLabels(ch)
                               tmpChannel(i).DataLength = 4
                               SaveConfiguration(i)

                               TempMathData(TempMathChannels).Name = TempLabels(ch)
                               TempMathData(TempMathChannels).MathString = TempMath(ch)
                               TempMathChannels = CType(TempMathChannels + 1, Short)

                           End If

                       Next n

                       ' With no channel shown before, the first channel is shown, as the load does.
                       If CurrentMathChannel = -1 Then
                           CurrentMathChannel = 0
                           LoadMathChannel()
                       End If
                       BoolDirty = True

                   End If

               Else

                   MsgBox("Invalid math definitions file", MsgBoxStyle.Exclamation, "Import Math")

               End If

               FileClose(FileNo)

           End If

           Exit Sub

ErrHandler:

           Select Case Err.Number

               Case 76 'Path not found

                   ' As in the export, error 76 changes to the program's directory and resumes at
                   ' the next statement; other errors show a message and close the file.
                   ChDir(My.Application.Info.DirectoryPath)

                   Resume Next

               Case Else

                   MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Import Math")
                   If FileNo > 0 Then FileClose(FileNo)

           End Select

       End Sub

       Public Sub mnuMathString_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMathString.Click

           txtMath.Focus()

       End Sub

       ''' <summary>
       ''' One handler serves all four menu items and picks the list to focus by comparing the
       ''' sender.
       ''' </summary>
       Public Sub mnuEditFunctions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _mnuEditFunctions_0.Click, _mnuEditFunctions_1.Click, _mnuEditFunctions_2.Click, _mnuEditFunctions_3.Click

           If eventSender Is _mnuEditFunctions_0 Then lstFunction0.Focus()
           If eventSender Is _mnuEditFunctions_1 Then lstFunction1.Focus()
           If eventSender Is _mnuEditFunctions_2 Then lstFunction2.Focus()
           If eventSender Is _mnuEditFunctions_3 Then lstFunction3.Focus()

       End Sub

       Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click

           frmAbout.ShowDialog()

       End Sub
	
	Public Sub mnuNextChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNextChannel.Click

           ' The text must validate before moving, and the index stops at the last channel.
           If ValidateString() Then

               If CurrentMathChannel < TempMathChannels - 1 Then

                   CurrentMathChannel = CType(CurrentMathChannel + 1, Short)
                   txtMath.Text = TempMathData(CurrentMathChannel).MathString
                   UpdateStatusBar()

               End If
           End If

	End Sub
	
	Public Sub mnuPreviousChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreviousChannel.Click

           ' The text must validate before moving, and the index stops at 0.
           If ValidateString() Then

               If CurrentMathChannel > 0 Then

                   CurrentMathChannel = CType(CurrentMathChannel - 1, Short)
                   txtMath.Text = TempMathData(CurrentMathChannel).MathString
                   UpdateStatusBar()

               End If

           End If

	End Sub
	
	Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click

           PrintDocument1.Print()

	End Sub
	
	Public Sub mnuPrintSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintSetup.Click

           ' Settings are reset to defaults each time the dialog opens; choosing OK applies them
           ' and prints at once.
           PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
           PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings


           If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
               PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
               PrintDocument1.PrinterSettings = PageSetupDialog1.PrinterSettings
               mnuPrint.PerformClick()
           End If

	End Sub
	
	Public Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
		
		' The form closes only after a successful save; BoolDirty is then clear, so the closing
		' handler does not ask again.
		If SaveMathChanges() Then Me.Close()
		
	End Sub
	
	Public Sub mnuSelectChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSelectChannel.Click
		
		Dim ValidString As Boolean
		
		' Same flow as the channel button: validate, pick, then show the chosen channel.
		ValidString = ValidateString()
		
		If ValidString Then
			
			frmChlOBMath.ShowDialog()
			
			If SelectedChannel <> - 1 Then
				
				CurrentMathChannel = SelectedChannel
				txtMath.Text = TempMathData(CurrentMathChannel).MathString
				UpdateStatusBar()
				
			End If
			
		End If

	End Sub
	
	Private Sub txtMath_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMath.Enter
		
		CurrentFunction = (-1)
		
	End Sub
	
	Private Sub txtMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtMath.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Any key, including arrows, marks the form dirty.
		BoolDirty = True
		
	End Sub
End Class
