' Serves as the property panel for a flowsheet block. When shown, it fills three option combo
' boxes from the block's resolved flowsheet values and enables or disables them according to the
' selected options. It also copies the block's model type onto the gas material streams attached
' to it, then runs a global check. Picking an option writes the text back to the flowsheet. The
' buttons open the Specify, Report or Results forms, or help. Option Compare Text makes every Like
' test here case-insensitive.
Option Compare Text

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Gas_Pump), "Gas_Pump.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Pump")> Partial Public Class Gas_Pump
	Inherits UserControlBase

	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			Return 504
		End Get
	End Property

	Protected Overrides Sub UserControl_Show()

		' With no block context, every path built below would fail, so the panel does nothing.
		If ControlContext Is Nothing Then Return

		Try

			Cursor = Cursors.WaitCursor

			LoadValues()
			UpdateStreams()

			ADSIMChecks.BaseGlobalCheck(Flowsheet)

			Cursor = Cursors.Default


		Catch
			' On any failure the cursor is reset so it is not left as the wait cursor.
			DisplayError("UserControl_Show")
			Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Option 0 text starting with "user" or "poly" disables options 1 and 2. Option 1 is also
	''' disabled when option 2 starts with "constant". For example, option 0 "Polynomial" disables
	''' both.
	''' </summary>
	Private Sub EnableControls()

		'Should be enabled if pump type is not user/polynomial based
		lblOption(1).Enabled = (Not (cboOption(0).Text Like "user*")) And (Not (cboOption(0).Text Like "poly*")) And (Not (cboOption(2).Text Like "constant*"))
		cboOption(1).Enabled = lblOption(1).Enabled

		'Enable performance type if the pump type is not user/polynomial based
		lblOption(2).Enabled = (Not (cboOption(0).Text Like "user*")) And (Not (cboOption(0).Text Like "poly*"))
		cboOption(2).Enabled = lblOption(2).Enabled

	End Sub

	Private Sub LoadValues()

		Try

			Dim cboOptionChild As ComboBox
			Dim oResolve As Object
			Dim oItem As Object
			Dim lOptionIndex As Integer

			For Each cboOptionChild In cboOption

				oResolve = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOptionChild.Tag)

				' Combos 0 and 2 take their lists from the resolved value. Combo 1 instead lists 1
				' to N, where N counts the blocks whose type name matches this block's, so three
				' matching blocks give "1", "2" and "3".
				If cboOption.GetIndex(cboOptionChild) = 0 Or _
				   cboOption.GetIndex(cboOptionChild) = 2 Then

					LoadValidValues(cboOptionChild, oResolve)

				ElseIf cboOption.GetIndex(cboOptionChild) = 1 Then

					lOptionIndex = 0

					With cboOptionChild

						.Items.Clear()

						For Each oItem In Flowsheet.Blocks

							If oItem.TypeName Like ControlContext.TypeName Then
								lOptionIndex = lOptionIndex + 1
								.Items.Add(CStr(lOptionIndex))
							End If

						Next oItem

						' The stored value is shown even when it is not one of the listed numbers.
						.Text = oResolve.Value

					End With

				End If

			Next

			oResolve = Nothing

			EnableControls()


		Catch
			DisplayError("LoadValues")
		End Try

	End Sub

	Private Sub UpdateStreams()

		Try

			Dim oStream As Object
			Dim sControlContext As String
			Dim bIsSourceConnected As Boolean
			Dim bIsDestinationConnected As Boolean

			bIsSourceConnected = False
			bIsDestinationConnected = False

			sControlContext = ControlContext.GetPath

			For Each oStream In Flowsheet.Streams

				' Only streams with this type name are examined.
				If oStream.TypeName Like "gas_Material_Connection" Then

					If oStream.InputConnected Then
						If oStream.InputBlockPort.Parent.GetPath Like sControlContext Then
							If Not (oStream.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
								oStream.Source_Unit_Type.Value = ControlContext.Model_Type.Value
							End If
							' A stream entering this block gets its source unit type aligned and
							' sets the destination flag. A stream leaving it sets the source flag.
							bIsDestinationConnected = True
						End If
					End If

					If oStream.OutputConnected Then
						If oStream.OutputBlockPort.Parent.GetPath Like sControlContext Then
							If Not (oStream.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
								oStream.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
							End If
							bIsSourceConnected = True
						End If
					End If

					' The scan stops once both flags are set, so any later matching streams are
					' not updated.
					If bIsSourceConnected And bIsDestinationConnected Then Exit For

				End If

			Next oStream

		Catch
			DisplayError("UpdateStreams")
		End Try

	End Sub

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

	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged

		' No value is written back while IsInitializing is set.
		If IsInitializing Then Return

		Dim Index As Short = cboOption.GetIndex(eventSender)

		Try

			Cursor = Cursors.WaitCursor

			Dim cboOptionChild As ComboBox

			cboOptionChild = cboOption(Index)

			With cboOptionChild

				With Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
					' The value is written only when it differs, ignoring case, which avoids
					' needless writes.
					If Not .Value Like cboOptionChild.Text Then .Value = cboOptionChild.Text
				End With

			End With

			EnableControls()

			Cursor = Cursors.Default
		Catch
			DisplayError("cboOption_SelectedIndexChanged")
			Cursor = Cursors.Default
		End Try

	End Sub

	Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click

		Dim Index As Short = cmdMain.GetIndex(eventSender)

		Try

			Cursor = Cursors.WaitCursor

			' Indices 0 to 2 open sub-forms under this block's path, and 3 opens help.
			Select Case Index
				Case 0 : Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
				Case 1 : Simulation.LaunchFormView(ControlContext.GetPath & ".Report")
				Case 2 : Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
				Case 3 : OpenHelp()
			End Select

			Cursor = Cursors.Default
		Catch
			DisplayError("cmdMain_Click")
			Cursor = Cursors.Default
		End Try

	End Sub

	Private Sub Gas_Pump_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
	End Sub

End Class
