' Provides the settings panel for a gas feed or product block. On show it fills the model-type and
' flow-basis lists from the flowsheet, mirrors the global reporting flag, and then pushes the
' block's model type onto its connected material stream. UpdateStreams finds the stream whose
' input port (feed) or output port (product) belongs to this block and copies Model_Type into that
' stream's source or destination unit type. Changing the model-type list runs it again. Option
' Compare Text makes every Like test here case-insensitive, so a type name such as "Gas_Feed"
' matches "*feed".
Option Compare Text
Imports ADSIMShared.ADSIMConstants
Imports ADSIMShared.General
Imports ADSIMShared.ADSIMCheckProcedures

<System.Drawing.ToolboxBitmap(GetType(Gas_FeedProd), "Gas_FeedProd.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_FeedProd")> _
Partial Public Class Gas_FeedProd
	Inherits SYBEREN.UserControlBase
	
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			' Feed blocks get one help topic, and any other type name, products included, gets the
			' other.
			If ControlContext.TypeName Like "*feed" Then
				Return 457
			Else
				Return 496
			End If
		End Get
	End Property
	
	Protected Overrides Sub UserControl_Show()
		
		If ControlContext Is Nothing Then Exit Sub
		
		Try
			Me.Cursor = Cursors.WaitCursor
			
			' LoadValues catches and reports its own errors, so UpdateStreams still runs after a
			' load failure.
			LoadValues()
			
			UpdateStreams()

            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Me.Cursor = Cursors.Default
		Catch
			DisplayError("UserControl_Show")
			Me.Cursor = Cursors.Default
			Exit Sub
		End Try
		
	End Sub

	Private Sub LoadValues()
		
		Try
            Dim value As Object
			
			' The combo's Tag holds a variable name that is appended to the block path, and the
			' resolved variable supplies the list's valid values.
			value = Flowsheet.Resolve(ControlContext.GetPath & "." & cboModelType.Tag)
			LoadValidValues(cboModelType, value)
			
			value = Flowsheet.Resolve(ControlContext.GetPath & "." & cboFlowBaseUnitType.Tag)
			LoadValidValues(cboFlowBaseUnitType, value)
			
			value = Nothing
			
			cboReporting.Items.Clear()
			cboReporting.Items.Add("True")
			cboReporting.Items.Add("False")
			' The global flag is shown as text, and CBool of that text enables the Report button
			' (index 1). If reporting is off, the Report button is disabled.
			cboReporting.Text = Flowsheet.Global.Reporting.Value
			cmdMain(1).Enabled = CBool(cboReporting.Text)
		Catch
			DisplayError("LoadValues")
			Exit Sub
		End Try
		
	End Sub

	Private Sub UpdateStreams()
		
		Dim streamConnection As Object
		Dim contextPath As String
		Dim contextName As String
		
		contextPath = ControlContext.GetPath
		contextName = ControlContext.TypeName
		' Only the first stream that matches is updated, because the loop exits once it is found.
		' If no stream matches, nothing changes.
		For Each streamConnection In Flowsheet.Streams
			With streamConnection
				If .TypeName Like "gas_Material_Connection" Then
					If contextName Like "*feed" Then
						If .InputConnected Then
							' The block path is used as a Like pattern, so the match ignores case.
							If .InputBlockPort.Parent.GetPath Like contextPath Then
								' The stream value is written only when it differs from the
								' block's model type.
								If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
									.Source_Unit_Type.Value = ControlContext.Model_Type.Value
								End If
								'Exit loop if the stream is found
								Exit For
							End If
						End If
					ElseIf contextName Like "*product" Then
						' A product block matches on the stream's output side, which is where the
						' stream ends.
						If .OutputConnected Then
							If .OutputBlockPort.Parent.GetPath Like contextPath Then
								If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
									.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
								End If
								'Exit loop if the stream is found
								Exit For
							End If
						End If
					End If
				End If
			End With
		Next streamConnection
		
	End Sub
	
	Public ReadOnly Property FormHeight() As Integer
		Get
			FormHeight = Me.fraMain.Height
		End Get
	End Property
	
	Public ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = Me.fraMain.Width
		End Get
	End Property

    Private Sub cboReporting_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboReporting.SelectedIndexChanged
		' While the form is loading, this guard keeps the filled-in values from being written back
		' to the flowsheet.
		If IsInitializing Then Exit Sub

		Me.Cursor = Cursors.WaitCursor
		
		' The global flag is written only when the selection differs from its current value.
		If Flowsheet.Global.Reporting.Value <> CBool(cboReporting.Text) Then Flowsheet.Global.Reporting.Value = CBool(cboReporting.Text)
		cmdMain(1).Enabled = CBool(cboReporting.Text)
		
		Me.Cursor = Cursors.Default
		
	End Sub

    Private Sub cboModelType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModelType.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		
		fraMain.Cursor = Cursors.WaitCursor
		
		' Streams are resynchronised only when the model type actually changes.
		If Not ControlContext.Model_Type.Value Like cboModelType.Text Then
			ControlContext.Model_Type.Value = cboModelType.Text
			UpdateStreams()
		End If
		
		fraMain.Cursor = Cursors.Default
		
	End Sub

    Private Sub cboFlowBaseUnitType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFlowBaseUnitType.SelectedIndexChanged
		
		If IsInitializing Then Exit Sub
		
		fraMain.Cursor = Cursors.WaitCursor
		
		' The flow basis is stored on the block alone and is not copied to any stream.
		If Not ControlContext.FlowBaseUnitType.Value Like cboFlowBaseUnitType.Text Then
			ControlContext.FlowBaseUnitType.Value = cboFlowBaseUnitType.Text
		End If
		
		fraMain.Cursor = Cursors.Default
		
	End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
		Dim Index As Short = cmdMain.GetIndex(eventSender)
		
		Try
			Me.Cursor = Cursors.WaitCursor
			
			Select Case Index
				Case 0
					' A "Mole" basis opens the Specify view. Any other basis opens Specify_m,
					' first showing a warning when physical properties are not set to the package.
					If ControlContext.FlowBaseUnitType.Value Like "Mole" Then
						Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
					Else
						If Not Flowsheet.Global.Physical_Properties.Value Like "Physical Properties Package" Then ControlContext.Application.Msg("Please enable user procedure pUser_g_Mole_Weights in Tools/Procedure Organizer")
						Simulation.LaunchFormView(ControlContext.GetPath & ".Specify_m")
					End If
				Case 1
					Simulation.LaunchFormView(ControlContext.GetPath & ".Report")
				Case 2
					Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
				Case 3
					OpenHelp()
			End Select
			
			Me.Cursor = Cursors.Default
		Catch 
			DisplayError("cmdMain_Click")
			Me.Cursor = Cursors.Default
			Exit Sub
		End Try
		
	End Sub

	Private Sub Gas_FeedProd_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
	End Sub
End Class
