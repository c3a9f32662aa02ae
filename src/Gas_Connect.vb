' Keeps a connection block's four option combo boxes in step with the flowsheet variables they
' edit, and keeps its source and destination unit types in line with the blocks wired to its
' ports. UpdateStreams first copies model types from neighbouring blocks into the unit-type
' variables, LoadValues then fills each combo from the variable its Tag names, and EnableControls
' decides which options can be edited. A polling timer compares the combos with their variables
' and reruns that same three-step sequence when they drift apart. Option Compare Text makes every
' Like test here case-insensitive, so "Hierarchy" matches "hierarchy".
Option Compare Text
Imports VB = Microsoft.VisualBasic
Partial Public Class Gas_Connect
	Inherits UserControlBase
	
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			HelpID = 302
		End Get
	End Property
	
	' The type name prefix of the blocks this form's streams join: a form for another phase's streams overrides it.
	Protected Overridable ReadOnly Property PhaseIndex() As String
		Get
			PhaseIndex = sGasIndex
		End Get
	End Property
	
	
	''' <summary>
	''' The order matters: unit types are corrected before the combos are loaded, so the lists show
	''' the corrected values, and polling starts only once the combos are filled.
	''' </summary>
	Protected Overrides Sub UserControl_Show() 'Handles MyBase.Show 	
		If ControlContext Is Nothing Then Exit Sub
		
		Try
			Me.Cursor = Cursors.WaitCursor
			
			UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Me.Flowsheet)
            LoadValues()
			EnableControls()
			tmrUpdate.Enabled = True
			
			Me.Cursor = Cursors.Default
		Catch
			ADSIMShared.General.DisplayError("UserControl_Show")
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	
	Private Sub UpdateStreams()
		
		With Me.ControlContext
			
			' Source_Unit_Type follows the upstream block's Model_Type when that block's type name
			' starts with PhaseIndex (another connector of this same type is excluded) or is a
			' universal block or dynamics inlet. The value is written only when it differs.
			If .InputConnected Then
				
				' Gas or Hierarchy; Dynamic_Inlet_Connect
				If (.InputBlockPort.Parent.TypeName Like PhaseIndex & "*" And Not (.InputBlockPort.Parent.TypeName Like Me.ControlContext.TypeName)) Or .InputBlockPort.Parent.TypeName Like "universal_block" Or .InputBlockPort.Parent.TypeName Like "dynamics_inlet_connect" Then
					If Not .InputBlockPort.Parent.Model_Type.Value Like .Source_Unit_Type.Value Then _
					.Source_Unit_Type.Value = .InputBlockPort.Parent.Model_Type.Value
					
				End If
				
			End If
			
			If .OutputConnected Then
				
				' Gas
				If .OutputBlockPort.Parent.TypeName Like Me.ControlContext.TypeName Then
					
					' Hierarchy
					If Not .Destination_Unit_Type.Value Like "Hierarchy" Then _
					.Destination_Unit_Type.Value = "Hierarchy"
					
					' When two connectors of this type are chained, this one's destination is
					' forced to Hierarchy. The upstream block's model type is then passed on to
					' the downstream connector's Source_Unit_Type, so it flows through the chain.
					If .InputConnected Then
						If .InputBlockPort.Parent.TypeName Like PhaseIndex & "*" Or .InputBlockPort.Parent.TypeName Like "universal_block" Or .InputBlockPort.Parent.TypeName Like "dynamics_inlet_connect" Then
							If Not .OutputBlockPort.Parent.Source_Unit_Type.Value Like .InputBlockPort.Parent.Model_Type.Value Then _
							.OutputBlockPort.Parent.Source_Unit_Type.Value = .InputBlockPort.Parent.Model_Type.Value
						End If
					End If
					
				' For any other phase-prefixed, universal or dynamics outlet block downstream,
				' Destination_Unit_Type takes that block's model type.
				ElseIf .OutputBlockPort.Parent.TypeName Like PhaseIndex & "*" Or .OutputBlockPort.Parent.TypeName Like "universal_block" Or .OutputBlockPort.Parent.TypeName Like "dynamics_outlet_connect" Then
					
					' Gas or Hierarchy
					If Not .OutputBlockPort.Parent.Model_Type.Value Like .Destination_Unit_Type.Value Then _
					.Destination_Unit_Type.Value = .OutputBlockPort.Parent.Model_Type.Value
					
				End If
			End If
		End With
	End Sub
	
	Private Sub EnableControls()
		Try
			With Me.ControlContext
				
				' Source_Unit_Type
				If .InputConnected Then
					' The source choice is locked when the upstream block fixes it. If the
					' upstream block is another connector of this type, it is unlocked again
					' unless that connector's own upstream block is phase-prefixed. With no input
					' connection the combo is hidden and the connection label is shown instead.
					cboOption(0).Enabled = Not (.InputBlockPort.Parent.TypeName Like PhaseIndex & "*" Or .InputBlockPort.Parent.TypeName Like "dynamics_inlet_connect")
					If Not cboOption(0).Enabled And (.InputBlockPort.Parent.TypeName Like Me.ControlContext.TypeName) Then
						cboOption(0).Enabled = Not (.InputBlockPort.Parent.InputBlockPort.Parent.TypeName Like PhaseIndex & "*")
					End If
				End If
				cboOption(0).Visible = .InputConnected
				lblOption(0).Enabled = cboOption(0).Enabled
				lblOptionConn(0).Visible = Not cboOption(0).Visible
				
				' Destination_Unit_Type
				If .OutputConnected Then
					' The destination choice is editable only when the downstream block is none of
					' the three kinds that set it in UpdateStreams.
					cboOption(1).Enabled = Not .OutputBlockPort.Parent.TypeName Like PhaseIndex & "*" And Not .OutputBlockPort.Parent.TypeName Like Me.ControlContext.TypeName And Not .OutputBlockPort.Parent.TypeName Like "dynamics_outlet_connect"
				End If
				cboOption(1).Visible = .OutputConnected
				lblOption(1).Enabled = cboOption(1).Enabled
				lblOptionConn(1).Visible = Not cboOption(1).Visible
				
				' Apply_Pressure_Change
				cboOption(2).Enabled = .InputConnected And .OutputConnected And Not cboOption(1).Text Like "Hierarchy"
				lblOption(2).Enabled = cboOption(2).Enabled
				
				' Apply_Multiply_Flow
				cboOption(3).Enabled = cboOption(2).Enabled
				' Options 2 and 3 share one enabled state, which needs both ports connected and a
				' destination other than Hierarchy. Specify then needs at least one of them set to
				' "yes".
				lblOption(3).Enabled = cboOption(2).Enabled
				
				' Specify
				cmdMain(0).Enabled = cboOption(2).Enabled And cboOption(3).Enabled And (cboOption(2).Text Like "yes" Or cboOption(3).Text Like "yes")
				
				' Report
				cmdMain(3).Enabled = Me.Flowsheet.Global.Reporting.Value
			End With
		Catch
			ADSIMShared.General.DisplayError("EnableControls")
		End Try
	End Sub
	
	Private Sub LoadValues()
		Dim Value As Object
		Dim Control As System.Windows.Forms.ComboBox
		
		Try
			' Each combo's Tag is the variable name under this block's path. LoadValidValues fills
			' the list from that resolved variable.
			For Each Control In Me.cboOption
				Value = Me.Flowsheet.Resolve(ControlContext.GetPath & "." & Control.Tag)
				ADSIMShared.General.LoadValidValues(Control, Value)
			Next Control
			
			Value = Nothing
		Catch
			ADSIMShared.General.DisplayError("LoadValues")
		End Try
	End Sub
	
	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Skips events raised while the form is still being built.
        If IsInitializing Then Exit Sub
        Dim Index As Short = cboOption.GetIndex(CType(eventSender, System.Windows.Forms.ComboBox))
		Dim Value As Object
		Dim Control As System.Windows.Forms.ComboBox
		
        Try
            Me.Cursor = Cursors.WaitCursor

            Control = cboOption(Index)

            Value = Me.Flowsheet.Resolve(ControlContext.GetPath & "." & Control.Tag)

            ' Nothing is written when the variable already matches. If the other unit-type combo
            ' is hidden because its port is unconnected, the same text is written to its variable
            ' too. For example, picking a source type with no output connected also sets
            ' Destination_Unit_Type.
            If Not Value.Value Like Control.Text Then

                Value.Value = Control.Text
                ' Link Source and Destination flow types for gas to gas conditions.
                If Index = 0 And Not cboOption.Item(1).Visible Then
                    Value = Me.Flowsheet.Resolve(ControlContext.GetPath & "." & cboOption.Item(1).Tag)
                    Value.Value = Control.Text
                End If
                If Index = 1 And Not cboOption.Item(0).Visible Then
                    Value = Me.Flowsheet.Resolve(ControlContext.GetPath & "." & cboOption.Item(0).Tag)
                    Value.Value = Control.Text
                End If

                EnableControls()
            End If

            Value = Nothing

            Control = Nothing

            ' Re-enables polling, which cboOption_DropDown switches off.
            tmrUpdate.Enabled = True

            Me.Cursor = Cursors.Default

        Catch
            ADSIMShared.General.DisplayError("cboOption_SelectedIndexChanged")
            Me.Cursor = Cursors.Default
        End Try
    End Sub
	
	Private Sub cboOption_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.DropDown
        Dim Index As Short = cboOption.GetIndex(CType(eventSender, System.Windows.Forms.ComboBox))
		' Polling stops while a list is open so a refresh cannot reload the items under the user.
		' Closing the list, with or without a new selection, turns the timer back on.
		tmrUpdate.Enabled = False
	End Sub
	
	Private Sub cboOption_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cboOption_0.DropDownClosed, _cboOption_1.DropDownClosed, _cboOption_2.DropDownClosed, _cboOption_3.DropDownClosed
		tmrUpdate.Enabled = True
	End Sub
	
	Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(CType(eventSender, System.Windows.Forms.Button))
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Buttons 0, 1 and 3 open the block's Specify, Results and Report forms; 2 opens help.
            Select Case Index
                Case 0
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2
                    OpenHelp()
                Case 3
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Report")
            End Select

            Me.Cursor = Cursors.Default

        Catch
            ADSIMShared.General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub
	
	Private Sub tmrUpdate_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdate.Tick
        Dim Control As System.Windows.Forms.ComboBox

		Dim Changed As Boolean
		Dim Value As Object

		Try
			Changed = False
			
			' The loop stops at the first combo that needs a refresh. A unit-type combo needs one
			' when it is hidden although its port is now connected, or when it is visible and its
			' text differs from the variable. The other two are compared only while enabled, so
			' edits made while they are locked trigger nothing.
			For Each Control In Me.cboOption
				With Control
					
					Value = Me.Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
					
					If cboOption.GetIndex(Control) = 0 Then
						
						If (Not .Visible And Me.ControlContext.InputConnected) Or (.Visible And Not Value.Value Like .Text) Then
							Changed = True
							Exit For
						End If
						
					ElseIf cboOption.GetIndex(Control) = 1 Then
						
						If (Not .Visible And Me.ControlContext.OutputConnected) Or (.Visible And Not Value.Value Like .Text) Then
							Changed = True
							Exit For
						End If
						
					Else
						If .Enabled And Not Value.Value Like .Text Then
							Changed = True
							Exit For
						End If
					End If
					
				End With
			Next Control
			
			' The refresh repeats the UserControl_Show sequence without the global check.
			If Changed Then
				UpdateStreams()
				LoadValues()
				EnableControls()
			End If
		Catch
			ADSIMShared.General.DisplayError("tmrUpdate_Timer")
		End Try
		
	End Sub
	
	Private Sub Gas_Connect_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
	End Sub
	
	''' <summary>
	''' Reports the frame's size, not the control's own size, to callers that size the host.
	''' </summary>
	Public ReadOnly Property FormHeight() As Integer
		Get
			FormHeight = fraMain.Height
		End Get
	End Property
	
	Public ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = fraMain.Width
		End Get
	End Property
	
End Class
