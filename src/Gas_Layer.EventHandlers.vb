' Handles user input on the gas layer control. Each option combo box writes its text back to a
' flowsheet property, found by joining the control context path with the combo's Tag, and then
' refreshes which controls are enabled. The buttons open related form views, with the
' initial-values view chosen from the dimension and two combo texts, and can also load or save a
' specification. Tab changes and text-box focus set lLastID, and the last tab rebuilds the list of
' user procedures from the current combo choices. Option Compare Text makes every Like test here
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADSIMShared
Partial Public Class Gas_Layer
	Inherits UserControlBase
	
	
	''' <summary>
	''' Both size properties read from fraMain rather than from the user control itself.
	''' </summary>
	ReadOnly Property FormHeight() As Integer
		Get
			FormHeight = fraMain.Height
		End Get
	End Property
	
	ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = fraMain.Width
		End Get
	End Property
	
	
    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Changes raised while IsInitializing is set are ignored, so no property is written back
        ' during that time.
        If IsInitializing Then Exit Sub

        Dim Index As Short = cboOption.GetIndex(eventSender)

        Try

            Cursor = Windows.Forms.Cursors.WaitCursor

            With cboOption(Index)
                ' The combo's Tag holds the property name relative to the layer. For a Tag of X,
                ' the resolved path is the context path followed by ".X".
                Dim oProperty As Object = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
                ' The combo text acts as the Like pattern under text comparison, so a stored value
                ' that differs only in case counts as equal and is not rewritten.
                If Not oProperty.Value Like .Text Then
                    oProperty.Value = .Text
                    EnableControls()
                    ' Option 13 is also the thermal choice tested against "isothermal" when
                    ' picking an initial-values view, and only a change to it calls
                    ' InitialVelocitiesTemperature.
                    If Index = 13 Then InitialVelocitiesTemperature()
                End If
            End With

            Cursor = Windows.Forms.Cursors.Default

        Catch ex As Exception
            ' The wait cursor is reset here too, because an exception skips the reset inside the
            ' Try block.
            General.DisplayError("cboOption_SelectedIndexChanged")
            Cursor = Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub cmdIsoData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIsoData.Click
        Cursor = Windows.Forms.Cursors.WaitCursor
        Simulation.LaunchFormView(ControlContext.GetPath & ".Isotherm_Database")
        Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdButtons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdButtons.Click
        Dim Index As Short = cmdButtons.GetIndex(eventSender)

        Try

            Cursor = Windows.Forms.Cursors.WaitCursor

            ' Button indexes map as follows: 1 specify, 2 initial values, 3 initialize, 4 results,
            ' 5 open, 6 save, 7 help.
            Select Case Index

                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 2

                    ' rectangular-specific changes
                    If (ControlContext.Dimension.Value Like "1-d") Then
                        ' For a 1-d layer, the view depends on both option 4 and option 13. For
                        ' example, "constant pressure & velocity" with "isothermal" opens
                        ' Initials_YWC, while a non-isothermal choice opens the T-suffixed view.
                        If (cboOption(4).Text Like _
                        "constant pressure & velocity") Then
                            If (cboOption(13).Text Like "isothermal") Then
                                Simulation.LaunchFormView(ControlContext.GetPath & _
                                ".Initials_YWC")
                            Else
                                Simulation.LaunchFormView(ControlContext.GetPath & _
                                ".Initials_YWCT")
                            End If
                        Else
                            If (cboOption(13).Text Like "isothermal") Then
                                Simulation.LaunchFormView(ControlContext.GetPath & _
                                    ".Initials_YVWC")
                            Else
                                Simulation.LaunchFormView(ControlContext.GetPath & _
                                    ".Initials_YVWCT")
                            End If
                        End If
                    Else
                        ' Any other dimension uses the views ending in 2, again split on whether
                        ' option 13 reads isothermal.
                        If (cboOption(13).Text Like "isothermal") Then
                            Simulation.LaunchFormView(ControlContext.GetPath & _
                                ".Initials_YVC2")
                        Else
                            Simulation.LaunchFormView(ControlContext.GetPath & _
                                    ".Initials_YVCT2")
                        End If
                    End If

                Case 3
                    ' Initialize_Unit runs only on Yes. DefaultButton2 makes No the default
                    ' answer.
                    If MsgBox("This action will set all nodes" & vbCrLf & _
                            "to equal the first node values." & _
                            vbCrLf & vbCrLf & "Do you wish to continue?", _
                            MsgBoxStyle.Question + MsgBoxStyle.YesNo + _
                            MsgBoxStyle.DefaultButton2, "Initialize Layer") = _
                            MsgBoxResult.Yes Then _
                        ControlContext.Initialize_Unit()

                Case 4
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 7
                    OpenHelp()
                Case 5
                    ' Values are reloaded and enabling refreshed only when OpenSpec returns True.
                    If OpenSpec(strPhase.Value, cdgMainOpen, ControlContext) Then
                        LoadValues()
                        EnableControls()
                    End If
                Case 6
                    SaveSpec(strPhase.Value, cdgMainSave, ControlContext)
            End Select

            Cursor = Windows.Forms.Cursors.Default

        Catch ex As Exception
            General.DisplayError("cmbButtons_Click")
            Cursor = Windows.Forms.Cursors.Default
        End Try

    End Sub

	
    Private Sub stbOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stbOption.SelectedIndexChanged
        Static nIndex As Short = stbOption.SelectedIndex

        With stbOption
            ' Each tab index sets lLastID to a fixed number, and an index outside 0 to 6 leaves it
            ' unchanged. Only tab 6 rebuilds the procedure list, so the list reflects the combos
            ' at the moment that tab is selected.
            Select Case .SelectedIndex
                Case 0
                    lLastID = 18
                Case 1
                    lLastID = 24
                Case 2
                    lLastID = 43
                Case 3
                    lLastID = 80
                Case 4
                    lLastID = 108
                Case 5
                    lLastID = 143
                Case 6
                    lLastID = 160
                    UpdateProcList()
            End Select
        End With

        nIndex = stbOption.SelectedIndex
    End Sub

    Private Sub UpdateProcList()
        'Update the list of procedures that can be specified

        Try
            ' Each option in use whose choice is a procedure needs its user routine.
            With lstProc
                .Items.Clear()

                ' Options 3, 8, 15, 16, 17, 19, 21 and 24 count only while enabled, but options 6
                ' and 11 are checked whatever their enabled state. The *procedure* pattern matches
                ' any text containing that word, in any case.
                If cboOption(3).Enabled And cboOption(3).Text Like "*procedure*" Then .Items.Add("pUser_g_Dispersion")
                If cboOption(6).Text Like "*procedure*" Then .Items.Add("pUser_g_Kinetic")
                If cboOption(8).Enabled And cboOption(8).Text Like "*procedure*" Then .Items.Add("pUser_g_MTC")
                If cboOption(11).Text Like "*procedure*" Then
                    ' The isotherm routine depends on option 5: text that is exactly "solid" (any
                    ' case) adds the _C routine, and any other text adds the _W one.
                    If cboOption(5).Text Like "solid" Then
                        .Items.Add("pUser_g_Isotherm_C")
                    Else
                        .Items.Add("pUser_g_Isotherm_W")
                    End If
                End If
                If cboOption(15).Enabled And cboOption(15).Text Like "*procedure*" Then .Items.Add("pUser_g_DH")
                If cboOption(16).Enabled And cboOption(16).Text Like "*procedure*" Then .Items.Add("pUser_g_HTC")
                If cboOption(17).Enabled And cboOption(17).Text Like "*procedure*" Then .Items.Add("pUser_g_Kg")
                If cboOption(19).Enabled And cboOption(19).Text Like "*procedure*" Then .Items.Add("pUser_g_Hw")
                If cboOption(21).Enabled And cboOption(21).Text Like "*procedure*" Then .Items.Add("pUser_g_Reaction")
                If cboOption(24).Enabled And cboOption(24).Text Like "*procedure*" Then .Items.Add("pUser_g_Catalytic")
            End With

        Catch
            DisplayError("UpdateProcList")
        End Try

    End Sub

    Private Sub txtOption_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Enter
        Dim Index As Short = txtOption.GetIndex(eventSender)

        ' Matching uses the designer name of the sending box, not Index. A text box not listed
        ' here leaves lLastID as it was.
        Select Case eventSender.Name
            Case "_txtOption_1"
                lLastID = 20
            Case "_txtOption_29"
                lLastID = 21
            Case "_txtOption_32"
                lLastID = 75
            Case "_txtOption_22"
                lLastID = 153
            Case "_txtOption_25"
                lLastID = 157
        End Select
    End Sub

End Class
