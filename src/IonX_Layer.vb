' Edits the settings of one layer unit in the flowsheet. Each text box and combo box in the
' txtOption and cboOption arrays holds, in its Tag, a path relative to ControlContext.GetPath.
' LoadValues reads those values when the control is shown, and the edit handlers write them back.
' Most edits go straight to the resolved object. A change to the node count in text box 1 opens a
' dialog that either sets every node to equal the first node or re-fits the old node profiles onto
' the new count. Focus and tab events store a help topic in lLastID, which HelpID and OpenHelp
' use. Option Compare Text makes every Like and Select Case string test here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared.General
Imports ADSIMShared.ADSIMChecks
Imports ADSIMShared.Constants
Imports SYBEREN.UserControlBase

<System.Drawing.ToolboxBitmap(GetType(IonX_Layer), "IonX_Layer.ToolboxBitmap"), System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Layer")> Public Class IonX_Layer
	Inherits UserControlBase
	
	''' <summary>
	''' Help file name passed to CallHelp2 by OpenHelp.
	''' </summary>
	Const strHelpFile As String = "adsref"
	''' <summary>
	''' Help topic set by the most recent focus or tab event. While it is zero, HelpID falls back to
	''' a topic chosen by the selected tab.
	''' </summary>
	Dim lLastID As Integer
	''' <summary>
	''' VB6-style fixed-length string, padded with spaces to 10 characters. Its Value is the phase
	''' key passed to OpenSpec and SaveSpec.
	''' </summary>
	Dim strPhase As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(10, "ion")
	
	''' <summary>
	''' Once any handler has set lLastID, that value always wins, because nothing in this file
	''' resets it to zero. The tab lookup below is used only before the first focus or tab event.
	''' </summary>
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			If lLastID <> 0 Then
				HelpID = lLastID
            Else
                Select Case stbOption.SelectedIndex
                    Case 0
                        HelpID = 206
                    Case 1
                        HelpID = 209
                    Case 2
                        HelpID = 218
                    Case 3
                        HelpID = 231
                    Case 4
                        HelpID = 160
                    Case Else
                        HelpID = 205
                End Select
			End If
		End Get
	End Property
	
	''' <summary>
	''' Runs when the control is shown and does nothing until ControlContext is set. It selects the
	''' first tab, loads all bound values, then enables or disables the dependent controls. The wait
	''' cursor is restored on both the success path and the error path.
	''' </summary>
	Protected Overrides Sub UserControl_Show()

		Dim iTab As Short

		If ControlContext Is Nothing Then Return

		Try

			'Set Default tab to show

			iTab = 0

			' If this actually changes the tab, stbOption_SelectedIndexChanged also runs and sets
			' lLastID for tab 0.
			stbOption.SelectedIndex = iTab
			' Lets the tab switch repaint before the possibly slow value load begins.
			System.Windows.Forms.Application.DoEvents()

			Cursor = Cursors.WaitCursor

			'Load Data for Tabcard 1

			Call LoadValues()

			' Runs after LoadValues so that the enable state reflects the text just loaded into
			' combo 4.
			Call EnableControls()

			Cursor = System.Windows.Forms.Cursors.Default

		Catch
            Call DisplayError("UserControl_Show")
            Cursor = System.Windows.Forms.Cursors.Default
		End Try

	End Sub
	
	''' <summary>
	''' Each bound control's Tag is appended to the unit path and resolved through Flowsheet. Text
	''' boxes take the resolved Value directly. Combos pass the resolved object to LoadValidValues.
	''' Any failure stops the rest of the load and is reported as "LoadValues".
	''' </summary>
	Private Sub LoadValues()
		Try

            Dim objvalue As Object
            Dim txt As TextBox
            Dim cbo As ComboBox

            For Each txt In txtOption
                ' Option Strict Off allows objvalue.Value to be late-bound, so a tag that resolves
                ' to an object without Value fails only at run time and falls into the Catch.
                objvalue = Flowsheet.Resolve(ControlContext.GetPath & "." & txt.Tag)
                txt.Text = objvalue.Value
            Next

            For Each cbo In cboOption
                objvalue = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
                Call LoadValidValues(cbo, objvalue)
            Next

            objvalue = Nothing

		Catch
            Call DisplayError("LoadValues")
        End Try
	End Sub
	
	''' <summary>
	''' Combos 5 and 6 and their labels are usable only while combo 4's text contains "lumped"
	''' anywhere, in any case. Combo 6 and both labels simply copy combo 5's state, so the single
	''' Like test controls all four.
	''' </summary>
	Private Sub EnableControls()
		cboOption(5).Enabled = cboOption(4).Text Like "*lumped*"
		lblOption(5).Enabled = cboOption(5).Enabled
		cboOption(6).Enabled = cboOption(5).Enabled
		lblOption(6).Enabled = cboOption(6).Enabled
	End Sub
	
	''' <summary>
	''' Rebuilds the procedure list shown on tab 4 from the unit's current options. Each option
	''' whose value contains "procedure" adds the matching user procedure name. For example,
	''' Kinetic_Model "Lumped" with MTC_Type "User procedure" adds pUser_i_MTC.
	''' </summary>
	Private Sub UpdateProcList()
		Try
            Dim objIonX As Object

            lstProc.Items.Clear()

            objIonX = ControlContext

            If objIonX.Material_Balance_Assumption.Value Like "*procedure*" Then lstProc.Items.Add("pUser_i_Dispersion")

            If objIonX.Kinetic_Model.Value Like "*procedure*" Then lstProc.Items.Add("pUser_i_Kinetic")

            ' And is not short-circuit here, so both properties are always read. A missing
            ' property raises an error even when the first test is false.
            If objIonX.Kinetic_Model.Value Like "*lumped*" And objIonX.MTC_Type.Value Like "*procedure*" Then _
                lstProc.Items.Add("pUser_i_MTC")

            If objIonX.isotherm_form.Value Like "*procedure*" Then
                ' With no wildcards, Like is a whole-string test, so only a Film_Model of exactly
                ' "solid" (any case) picks the C isotherm procedure. Any other value picks W.
                If objIonX.Film_Model.Value Like "solid" Then
                    lstProc.Items.Add("pUser_i_Isotherm_C")
                Else
                    lstProc.Items.Add("pUser_i_Isotherm_W")
                End If
            End If

            objIonX = Nothing

		Catch
			Call DisplayError("UpdateProcList")
		End Try
	End Sub
	
	''' <summary>
	''' Skips events raised while the form is still initializing, so that loading the combo lists
	''' does not write values back to the flowsheet.
	''' </summary>
	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
		If IsInitializing Then
			Exit Sub
		End If
		Dim Index As Short = cboOption.GetIndex(eventSender)
		Try
			
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			Dim objvalue As Object
			Dim cbo As ComboBox
			cbo = cboOption(Index)
			' The combo's Tag is resolved afresh on each change, so the write goes to the current
			' object under the unit path.
			objvalue = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
			
			'Only update the spec value if the combo value has changed
			If Not objvalue.Value Like cbo.Text Then
				' The combo text is the Like pattern, so a stored value that differs only in case
				' counts as equal and is not rewritten.
				objvalue.Value = cbo.Text
				' Only combo 4 drives the enable state of combos 5 and 6, so only its changes
				' recompute it.
				If Index = 4 Then EnableControls()
			End If
			
			objvalue = Nothing
			cbo = Nothing
			
			Cursor = System.Windows.Forms.Cursors.Default
			
		Catch
			Call DisplayError("cboOption_SelectedIndexChanged")
			Cursor = System.Windows.Forms.Cursors.Default
		End Try
	End Sub
	
	''' <summary>
	''' Stores a help topic for each focused combo. Combo 1 is not in the Handles list, so focusing
	''' it leaves lLastID unchanged.
	''' </summary>
	Private Sub cmb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cboOption_0.GotFocus, _cboOption_2.GotFocus, _cboOption_3.GotFocus, _cboOption_4.GotFocus, _cboOption_5.GotFocus, _cboOption_6.GotFocus, _cboOption_7.GotFocus
		Select Case sender.Name
            Case "_cboOption_0"
                lLastID = 207
            Case "_cboOption_2"
                lLastID = 210
            Case "_cboOption_3"
                lLastID = 219
            Case "_cboOption_4"
                lLastID = 220
            Case "_cboOption_5"
                lLastID = 224
            Case "_cboOption_6"
                lLastID = 227
            Case "_cboOption_7"
                lLastID = 233
		End Select
	End Sub
	
	''' <summary>
	''' The button index chooses the action: 1, 2 and 4 open the Specify, Initials and Results form
	''' views; 3 resets the nodes after confirmation; 5 loads a spec; 6 saves a spec; 7 opens help.
	''' </summary>
	Private Sub cmdButtons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdButtons.Click
		Dim Index As Short = cmdButtons.GetIndex(eventSender)
		
		Try

			cursor = cursors.WaitCursor

			Select Case Index
				Case 1
					Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
				Case 2
					Simulation.LaunchFormView(ControlContext.GetPath & ".Initials")
				Case 3
                    ' DefaultButton2 makes No the default answer, so pressing Enter does not reset
                    ' the unit.
                    If MsgBox("This action will set all nodes" & vbCrLf & _
                            "to equal the first node values." & vbCrLf & vbCrLf & _
                            "Do you wish to continue?", _
                                MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Initialize Layer") = MsgBoxResult.Yes _
                    Then ControlContext.Initialize_Unit()
				Case 4
					Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
				Case 7
					Call OpenHelp()
				Case 5
					' Values are reloaded and the enable state refreshed only when OpenSpec
					' returns True, so a cancelled open leaves the controls as they were.
					If OpenSpec(strPhase.Value, cdgMainOpen, ControlContext) Then
						Call LoadValues()
						Call EnableControls()
					End If
				Case 6
					Call SaveSpec(strPhase.Value, cdgMainSave, ControlContext)
			End Select

			cursor = cursors.default

		Catch
            Call DisplayError("cmbButtons_Click")
            Cursor = System.Windows.Forms.Cursors.Default
		End Try

	End Sub
	
	''' <summary>
	''' Sets the help topic for the newly selected tab. Tab 4 also rebuilds the procedure list, so
	''' it reflects the option values at the moment the tab opens. Tabs outside 0 to 4 leave lLastID
	''' as it was.
	''' </summary>
	Private Sub stbOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stbOption.SelectedIndexChanged
		Static iPrev As Short = stbOption.SelectedIndex
		Select Case stbOption.SelectedIndex
            Case 0
                lLastID = 206
            Case 1
                lLastID = 209
            Case 2
                lLastID = 218
            Case 3
                lLastID = 231
            Case 4
                lLastID = 322
                Call UpdateProcList()
        End Select
        iPrev = stbOption.SelectedIndex
    End Sub

	''' <summary>
	''' Only text box 1, the node-count entry, sets a help topic when entered. Other text boxes keep
	''' the previous topic.
	''' </summary>
	Private Sub txtOption_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Enter
		Dim Index As Short = txtOption.GetIndex(eventSender)
		Select Case eventSender.Name
			Case "_txtOption_1" ' node number entry
				lLastID = 208
		End Select
	End Sub

	''' <summary>
	''' Handles Esc and Enter in the bound text boxes and passes other keys through. Esc restores
	''' the stored value. Enter checks that the text is a whole number at or above the box's minimum
	''' and writes it. For the node-count box 1, the write is routed through a choice dialog that
	''' decides how node values are carried over.
	''' </summary>
	Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtOption.GetIndex(eventSender)
		' Static re-entry guard. A second call that arrives while the node dialog or the rewrite
		' is in progress, for example from the Leave handler below, exits at once instead of
		' opening another dialog.
		Static mbBusy As Boolean
		Dim objNodeHandle As frmNodeHandle
		Try

			Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim objParent As Object
            Dim lNR As Integer
            Dim lNR_old As Integer
            Dim i As Integer
            Dim lNc As Integer
            Dim j As Integer
            Dim obj As Object

            objParent = Flowsheet.Resolve(ControlContext.GetPath & "." & txtOption(Index).Tag)

            ' Keys.Escape and Keys.Enter equal the character codes of Esc and carriage return, so
            ' they can be compared with KeyAscii directly.
            Select Case KeyAscii
                Case System.Windows.Forms.Keys.Escape ' Esc key pressed
                    ' restore original value
                    txtOption(Index).Text = objParent.Value
                    KeyAscii = 0
                Case System.Windows.Forms.Keys.Enter 'Enter key..
                    ' A dot anywhere in the text rejects it, so "5.0" fails even though IsNumeric
                    ' accepts it. Text too large for Short makes CShort throw, which lands in the
                    ' Catch.
                    If IsNumeric(txtOption(Index).Text) And InStr(1, txtOption(Index).Text, ".") = 0 Then
                        ' In VB, True converts to -1, so Abs(CInt(Index = 1)) is 1 for box 1 and 0
                        ' for every other box. The minimum is therefore 5 nodes for box 1 and 1
                        ' elsewhere. This also guarantees lNR - 1 is at least 4 in the
                        ' interpolation below.
                        If CShort(txtOption(Index).Text) >= 1 + 4 * Math.Abs(CInt(Index = 1)) Then
                            If CShort(txtOption(Index).Text) <> objParent.Value Then
                                ' Change the node number if the value has changed.
                                If Index <> 1 Then
                                    'do not change if potential node
                                    objParent.Value = CShort(txtOption(Index).Text)
                                Else

                                    ' in the following code the sub value refers to ionx layer.number of nodes
                                    If mbBusy Then
                                        ' Clears the reference and cursor, then leaves without
                                        ' touching the text, so the outer call in progress decides
                                        ' the final value.
                                        objParent = Nothing
                                        Cursor = System.Windows.Forms.Cursors.Default
                                        Exit Sub 'error cancel
                                    Else
                                        mbBusy = True
                                        objNodeHandle = New frmNodeHandle
                                        objNodeHandle.ShowDialog()
                                        Dim ButtonPressed As Short = objNodeHandle.ButtonPressed
                                        objNodeHandle.Dispose()
                                        objNodeHandle = Nothing
                                        ' One-to-all path: the node count is written with
                                        ' incremental updates off, then Initialize_Unit runs. This
                                        ' is the same reset that command button 3 asks about.
                                        If ButtonPressed = ADSIMShared.commands.ocafOneToAll Then
                                            ControlContext.DisableIncrementalUpdate()
                                            objParent.Value = CShort(txtOption(Index).Text)
                                            ControlContext.EnableIncrementalUpdate()
                                            ControlContext.Initialize_Unit()
                                        ElseIf ButtonPressed = ADSIMShared.commands.ocafInterpolate Then
                                            ' the following code is adding the logic for copying old values into new ones and adding all of the nodes
                                            'get old values
                                            ControlContext.Application.Msg("Obtaining current values...")
                                            ' Lets the status message paint before the slow reads
                                            ' begin.
                                            System.Windows.Forms.Application.DoEvents()

                                            ' The old count is read before the new one is written,
                                            ' so every read loop below sees the unit still at its
                                            ' old size.
                                            lNR_old = objParent.Value
                                            lNR = CInt(txtOption(Index).Text)
                                            lNc = ControlContext.Componentlist.Components.Count

                                            ' Arrays are declared with upper bounds lNR_old or lNR
                                            ' and indexed from 1, so row 0 is unused. The last
                                            ' dimension holds the value in column 1 and its
                                            ' Derivative in column 2. Index 0 of that dimension is
                                            ' also unused.
                                            Dim POld(lNR_old, 2) As Double 'old pressure values
                                            Dim PNew(lNR, 2) As Double 'new pressure values

                                            Dim COld(lNR_old, lNc, 2) As Double 'old conc values
                                            Dim CNew(lNR, lNc, 2) As Double 'new conc values

                                            ' W arrays are one component narrower than C. This
                                            ' matches the loops that skip any component matching
                                            ' "counterion" when reading and writing W.
                                            Dim WOld(lNR_old, lNc - 1, 2) As Double 'old vapor conc values
                                            Dim WNew(lNR, lNc - 1, 2) As Double 'new vapor conc values

                                            Dim xpoints(lNR_old, 2) As Double 'node number for old node configuration
                                            Dim xpoints2(lNR, 2) As Double 'node number for new node configuration

                                            'get pressure values
                                            For i = 1 To lNR_old
                                                ' Values are read in BaseUnits so that the
                                                ' interpolation works on a single unit system,
                                                ' independent of the display units.
                                                POld(i, 1) = ControlContext.RHOl(i).Value("BaseUnits")
                                                POld(i, 2) = ControlContext.RHOl(i).Derivative
                                            Next
                                            'get conc values
                                            For i = 1 To lNR_old
                                                j = 0
                                                ' j counts components in the list's own order. The
                                                ' write-back loop relies on that same order to map
                                                ' columns back to components.
                                                For Each obj In ControlContext.Componentlist.Components
                                                    j = j + 1

                                                    'set constants
                                                    COld(i, j, 1) = ControlContext.C(i, obj).Value("BaseUnits")
                                                    COld(i, j, 2) = ControlContext.C(i, obj).Derivative
                                                Next
                                            Next
                                            'get W values, it's for dependents during isotherm calculations
                                            For i = 1 To lNR_old
                                                'obtain values for current flowsheet nodes
                                                j = 0
                                                For Each obj In ControlContext.Componentlist.Components
                                                    ' A whole-string, case-insensitive match against
                                                    ' "counterion" skips that component. Its W values
                                                    ' are neither read nor written.
                                                    If Not obj Like "counterion" Then
                                                        j = j + 1
                                                        WOld(i, j, 1) = ControlContext.W(i, obj).Value("BaseUnits")
                                                        WOld(i, j, 2) = ControlContext.W(i, obj).Derivative
                                                    End If
                                                Next
                                            Next

                                            ControlContext.Application.Msg("Interpolating new values...")
                                            System.Windows.Forms.Application.DoEvents()

                                            'interpolate the pressure values
                                            For i = 1 To lNR_old
                                                ' The old profile is placed at x = 1 to lNR_old, so
                                                ' the spline works in old-node coordinates.
                                                xpoints(i, 1) = i
                                                xpoints(i, 2) = POld(i, 1)
                                            Next
                                            ' New node i is mapped to the matching position on the
                                            ' old axis, with both end nodes pinned to the old
                                            ' ends. Example, old 5 and new 9: x = 1, 1.5, 2, 2.5,
                                            ' ... 4.5, 5. The same mapping is rebuilt before each
                                            ' spline call below.
                                            For i = 1 To lNR
                                                If i = 1 Then
                                                    xpoints2(i, 1) = 1
                                                ElseIf i = lNR Then
                                                    xpoints2(i, 1) = lNR_old
                                                Else
                                                    xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                End If
                                            Next

                                            ' CubicSpline is given the known points and the target
                                            ' x positions and fills column 2 of xpoints2. If it
                                            ' returns False, the new array keeps its default zeros
                                            ' for that quantity.
                                            If CubicSpline(xpoints, xpoints2) Then
                                                'set new points which are the interpolated values
                                                For i = 1 To lNR
                                                    PNew(i, 1) = xpoints2(i, 2)
                                                Next
                                            End If

                                            ' Repeats the fit for the derivatives of the first
                                            ' quantity. The new x positions are rebuilt first,
                                            ' because the previous call may have altered xpoints2.
                                            For i = 1 To lNR_old
                                                xpoints(i, 1) = i
                                                xpoints(i, 2) = POld(i, 2)
                                            Next
                                            For i = 1 To lNR
                                                If i = 1 Then
                                                    xpoints2(i, 1) = 1
                                                ElseIf i = lNR Then
                                                    xpoints2(i, 1) = lNR_old
                                                Else
                                                    xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                End If
                                            Next

                                            If CubicSpline(xpoints, xpoints2) Then
                                                'set new points which are the interpolated values
                                                For i = 1 To lNR
                                                    PNew(i, 2) = xpoints2(i, 2)
                                                Next
                                            End If

                                            'do the C values
                                            For j = 1 To lNc 'the constants
                                                ' Each component's concentration column is fitted
                                                ' separately: the value first, then its derivative,
                                                ' in the same way as the first quantity.
                                                For i = 1 To lNR_old
                                                    xpoints(i, 1) = i
                                                    xpoints(i, 2) = COld(i, j, 1)
                                                Next
                                                For i = 1 To lNR
                                                    If i = 1 Then
                                                        xpoints2(i, 1) = 1
                                                    ElseIf i = lNR Then
                                                        xpoints2(i, 1) = lNR_old
                                                    Else
                                                        xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                    End If
                                                Next

                                                If CubicSpline(xpoints, xpoints2) Then 'set new points which are the interpolated values
                                                    For i = 1 To lNR
                                                        CNew(i, j, 1) = xpoints2(i, 2)
                                                    Next
                                                End If

                                                For i = 1 To lNR_old
                                                    xpoints(i, 1) = i
                                                    xpoints(i, 2) = COld(i, j, 2)
                                                Next
                                                For i = 1 To lNR
                                                    If i = 1 Then
                                                        xpoints2(i, 1) = 1
                                                    ElseIf i = lNR Then
                                                        xpoints2(i, 1) = lNR_old
                                                    Else
                                                        xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                    End If
                                                Next

                                                If CubicSpline(xpoints, xpoints2) Then 'set new points which are the interpolated values
                                                    For i = 1 To lNR
                                                        CNew(i, j, 2) = xpoints2(i, 2)
                                                    Next
                                                End If
                                            Next

                                            'do the W values
                                            For j = 1 To lNc - 1  'the vapor compounds
                                                ' Same per-column fit for the W values of the
                                                ' non-counterion components.
                                                For i = 1 To lNR_old
                                                    xpoints(i, 1) = i
                                                    xpoints(i, 2) = WOld(i, j, 1)
                                                Next
                                                For i = 1 To lNR
                                                    If i = 1 Then
                                                        xpoints2(i, 1) = 1
                                                    ElseIf i = lNR Then
                                                        xpoints2(i, 1) = lNR_old
                                                    Else
                                                        xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                    End If
                                                Next

                                                If CubicSpline(xpoints, xpoints2) Then
                                                    'set new points which are the interpolated values
                                                    For i = 1 To lNR
                                                        WNew(i, j, 1) = xpoints2(i, 2)
                                                    Next
                                                End If

                                                For i = 1 To lNR_old
                                                    xpoints(i, 1) = i
                                                    xpoints(i, 2) = WOld(i, j, 2)
                                                Next
                                                For i = 1 To lNR
                                                    If i = 1 Then
                                                        xpoints2(i, 1) = 1
                                                    ElseIf i = lNR Then
                                                        xpoints2(i, 1) = lNR_old
                                                    Else
                                                        xpoints2(i, 1) = 1 + ((lNR_old - 1) / (lNR - 1)) * (i - 1)
                                                    End If
                                                Next

                                                If CubicSpline(xpoints, xpoints2) Then
                                                    'set new points which are the interpolated values
                                                    For i = 1 To lNR
                                                        WNew(i, j, 2) = xpoints2(i, 2)
                                                    Next
                                                End If
                                            Next

                                            'save values 'setting the pressure values and others

                                            ControlContext.Application.Msg("Changing nodes...")
                                            System.Windows.Forms.Application.DoEvents()

                                            'change the nodes to the number specified by the user and let unit be initialized.
                                            'This will obtain user params including startup values
                                            'Now copy the old values into the new ones.

                                            ControlContext.DisableIncrementalUpdate()
                                            ' Writing the count resizes the unit. Incremental
                                            ' updates are off during the write and back on before
                                            ' the per-node values are set.
                                            objParent.Value = CShort(txtOption(Index).Text)
                                            ControlContext.EnableIncrementalUpdate()

                                            ControlContext.Application.Msg("Writing back new values...")
                                            System.Windows.Forms.Application.DoEvents()
                                            ' Writes the fitted value and derivative to each new
                                            ' node. Each node's Spec is copied from node 1, so
                                            ' every node carries node 1's specification.
                                            For i = 1 To lNR
                                                ControlContext.RHOl(i).Value("BaseUnits") = PNew(i, 1)
                                                ControlContext.RHOl(i).Spec = ControlContext.RHOl(1).Spec
                                                ControlContext.RHOl(i).Derivative = PNew(i, 2)

                                                'do the C values
                                                j = 0
                                                ' The components are iterated again in the same
                                                ' order as the read loop, so column j refers back to
                                                ' the same component.
                                                For Each obj In ControlContext.Componentlist.Components
                                                    j = j + 1

                                                    ControlContext.C(i, obj).Value("BaseUnits") = CNew(i, j, 1)
                                                    ControlContext.C(i, obj).Spec = ControlContext.C(1, obj).Spec
                                                    ControlContext.C(i, obj).Derivative = CNew(i, j, 2)
                                                Next

                                                'do the W values
                                                j = 0
                                                ' The counterion is skipped exactly as in the read
                                                ' loop, so W column j lines up with the same
                                                ' component it was read from.
                                                For Each obj In ControlContext.Componentlist.Components
                                                    If Not obj Like "counterion" Then
                                                        j = j + 1

                                                        ControlContext.W(i, obj).Value("BaseUnits") = WNew(i, j, 1)
                                                        ControlContext.W(i, obj).Spec = ControlContext.W(1, obj).Spec
                                                        ControlContext.W(i, obj).Derivative = WNew(i, j, 2)
                                                    End If
                                                Next
                                            Next
                                        ElseIf ButtonPressed = ADSIMShared.commands.ocafCancel Then
                                            ' Cancel puts the stored count back in the box, and
                                            ' nothing is written to the unit.
                                            txtOption(Index).Text = objParent.Value
                                        End If
                                        ' Cleared after any dialog result, including one that
                                        ' matches none of the three branches, so the next edit is
                                        ' not blocked.
                                        mbBusy = False
                                    End If
                                End If
                            End If
                        Else
                            ' The minimum in the message uses the same expression as the test
                            ' above: 5 for box 1 and 1 for the other boxes.
                            MsgBox("The value you have entered" & vbCrLf & _
                                "is less than " & (1 + 4 * Math.Abs(CInt(Index = 1))) & "!" & vbCrLf & vbCrLf & _
                                "Previous value restored.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Value")
                            txtOption(Index).Text = objParent.Value
                        End If
                    Else
                        MsgBox("The value you have entered" & vbCrLf & _
                            "is not numeric or an integer!" & vbCrLf & vbCrLf & _
                            "Previous value restored.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Value")
                        txtOption(Index).Text = objParent.Value
                    End If
                    KeyAscii = 0
            End Select
            ' Marks the key handled after Esc and after every Enter, whether it was accepted or
            ' rejected, so the character is not processed further by the text box.
            If KeyAscii = 0 Then eventArgs.Handled = True

			'UPGRADE_NOTE: Object objParent may not be destroyed until it is garbage collected.
			objParent = Nothing
			
			
			Cursor = System.Windows.Forms.Cursors.Default
			
		Catch ex As Exception
			'handle errors                
			MsgBox(ex.ToString)
			DisplayError("txtOption_KeyPress")
			Cursor = System.Windows.Forms.Cursors.Default
            ' The guard is cleared on any failure, so a failed edit does not lock out later
            ' node-count changes.
            mbBusy = False

            objNodeHandle = Nothing
		End Try
		
	End Sub
	
	''' <summary>
	''' Runs on leaving box 1 only. It passes a synthetic Enter key, so leaving the box goes through
	''' the same checks and the same node dialog as pressing Enter.
	''' </summary>
	Private Sub txtBox_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtOption_1.Leave
		' Leaving the node box is handled like pressing Enter, so the value is checked and
		' committed, or restored, on leaving the box as well.
		Call txtOption_KeyPress(eventSender, New System.Windows.Forms.KeyPressEventArgs(ChrW(System.Windows.Forms.Keys.Enter)))
	End Sub
	
	''' <summary>
	''' Reports the height of fraMain, the main frame, rather than the control's own size.
	''' </summary>
	Public ReadOnly Property FormHeight() As Integer
		Get
			FormHeight = fraMain.Height
		End Get
	End Property
	
	''' <summary>
	''' Reports the width of fraMain, the main frame, rather than the control's own size.
	''' </summary>
	Public ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = fraMain.Width
		End Get
	End Property
	
	Private Sub stbOption_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stbOption.Enter
	End Sub

    Private Sub IonX_Layer_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' Sends the current HelpID, whether set by the last focus or tab event or chosen by the tab
    ''' fallback, together with the "adsref" help file. Errors are reported as "OpenHelp" and are
    ''' not passed on.
    ''' </summary>
    Public Overrides Sub OpenHelp()
        Try

            Call CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)

        Catch
            Call DisplayError("OpenHelp")
        End Try
    End Sub
End Class
