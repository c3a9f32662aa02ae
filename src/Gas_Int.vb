' Binds a block's settings panel to the flowsheet. When shown, it stamps this block's model type
' onto the gas material streams connected to it and then loads two option values into combo boxes.
' Each combo's Tag holds a variable name, which is resolved under the block's path. Changing a
' combo writes its value back. Command buttons open the cycle organizer (reusing one or creating
' it), the Specify, Results and help views, or estimate the notional volume from all gas_bed
' blocks. Option Compare Text makes every Like and string comparison here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math

Partial Public Class Gas_Int
	Inherits UserControlBase

	''' <summary>
	''' Created on first use by EstimateVolume, then reused for every later prompt and disposed in
	''' UserControl_Terminate.
	''' </summary>
	Private FrmInputBox As ADSIMShared.InputBoxForm
	
	Protected Overrides ReadOnly Property HelpID As Integer
		Get
			Return 472
		End Get
	End Property
	
	Protected Overrides Sub UserControl_Show()
		
		' Without a context there is no block path to resolve variables or streams against.
		If (ControlContext Is Nothing) Then Exit Sub
		
		'Error handler
		Try
			
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			' Stream unit types are synchronised before the options are read.
			Call UpdateStreams()

			Call ADSIMChecks.BaseGlobalCheck(Flowsheet)
			
			Dim GasIntModel
			GasIntModel = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOpt(0).Tag)
			cboOpt(0).Text = GasIntModel.Value
			GasIntModel = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOpt(1).Tag)
			cboOpt(1).Text = GasIntModel.Value
			GasIntModel = Nothing
			
			' The first option can only be edited while the second reads "true" in any letter
			' case, so "True" also matches.
			lblOpt(0).Enabled = (cboOpt(1).Text Like "true")
			cboOpt(0).Enabled = lblOpt(0).Enabled
			
			Cursor = System.Windows.Forms.Cursors.Default  'Sub-routine complete, restore cursor
			
		Catch ex As Exception 'Error has occured.
			'Display error message
			Call ADSIMShared.General.DisplayError("UserControl_Show")
			
			Cursor = System.Windows.Forms.Cursors.Default  'Restore cursor
		End Try
		
	End Sub
	
	Private Sub EstimateVolume()

		'Error handler
		Try
			
			Dim Block As Object
			Dim Layer As Integer
			
			Dim dblNotionalVolume As Double
			Dim intNumberInParallel As Integer
			
			dblNotionalVolume = 0
			intNumberInParallel = 0
			
			Dim bExit As Boolean
			
			For Each Block In Flowsheet.Blocks
				If Block.TypeName Like "gas_bed" Then
					intNumberInParallel = intNumberInParallel + 1
					For Layer = 1 To Block.Number_Layers.Value
						With Block.layer(Layer)
							' Each layer adds (Ei + Ep*(1-Ei)) * Hb * pi*(Db/2)^2, with 4*Atan(1)
							' giving pi, in base units. For example, Ei 0.4, Ep 0.5, Hb 2 and Db 1
							' give 0.7 * 2 * 0.785, about 1.10.
							dblNotionalVolume = dblNotionalVolume + (.Ei.Value + .Ep.Value * (1 - .Ei.Value)) * .Hb.Value("BaseUnits") * (.Db.Value("BaseUnits") / 2) ^ 2 * 4 * Atan(1)
						End With
					Next
				End If
			Next
			
			If intNumberInParallel > 0 Then
				
				bExit = False
				
				' With a single bed the summed volume is used as is and no prompt appears.
				If intNumberInParallel > 1 Then
					
					Dim sMsg As String
					sMsg = ""
					Do
						If (FrmInputBox Is Nothing) Then
							FrmInputBox = New ADSIMShared.InputBoxForm("How many parallel bed trains" & vbNewLine & "are on the flowsheet?", "Estimate Notional Volume")
						End If
						' Cancel empties the answer, which ends the loop with bExit set so that
						' nothing is stored.
						Select Case FrmInputBox.ShowDialog(Me)
							Case Windows.Forms.DialogResult.OK
								sMsg = FrmInputBox.Result
							Case Windows.Forms.DialogResult.Cancel
								sMsg = String.Empty
						End Select
						FrmInputBox.Hide()
						If IsNumeric(sMsg) Then
							' Text with a decimal point is refused and the prompt repeats. A value
							' above the Short range makes CShort throw, which lands in the Catch.
							' An entry of 0 gives an infinite volume, and a negative one gives a
							' negative volume; the check below rejects both.
							If InStr(1, sMsg, ".", CompareMethod.Text) = 0 Then
								dblNotionalVolume = dblNotionalVolume / CShort(sMsg)
								Exit Do
							Else
								MsgBox("The value you entered was not an integer!", MsgBoxStyle.Exclamation, "Estimate Notional Volume")
							End If
						ElseIf sMsg = "" Then
							bExit = True
							Exit Do
						Else
							MsgBox("The value you entered was not numeric!", MsgBoxStyle.Exclamation, "Estimate Notional Volume")
						End If
					Loop

				End If
				
				' A zero total, from beds with no layers or zero sizes, or an infinite one, from zero
				' trains, leaves the stored volume unchanged.
				If dblNotionalVolume > 0 And Not Double.IsInfinity(dblNotionalVolume) And Not bExit Then
					' The volume is stored in base units, and the message reads it back in the
					' current display units.
					ControlContext.Notional_Volume.Value("BaseUnits") = dblNotionalVolume
					MsgBox("The estimated notional volume" & vbNewLine & "was " & ControlContext.Notional_Volume.Value("CurrentUnits") & " " & ControlContext.Notional_Volume.Units & ".", MsgBoxStyle.Information, "Estimate Notional Volume")
				End If
				
			End If

		Catch ex As Exception
			'Error has occured, display error message
			Call ADSIMShared.General.DisplayError("EstimateVolume")
		End Try
		
	End Sub
	
	Private Sub OpenCycOrg()
		
		'Error handler
		Try
			
			Dim found As Boolean
			Dim Block As Object
			Dim Name As String

			
			found = False
			Name = ""
			For Each Block In Flowsheet.Blocks
				' The first Cycle_Organizer block found is reused, so at most one is ever created
				' by this routine.
				If Block.TypeName Like "Cycle_Organizer" Then
					Name = Block.GetPath
					found = True
					Exit For
				End If
			Next Block
			
			If Not found Then
				
				Name = "Cycle_Organizer"

				' Underscores are appended until the name is accepted, e.g. "Cycle_Organizer_" if
				' the plain name is refused.
				Do While Not Flowsheet.IsValidBlockName(Name)
					Name = Name & "_"
					System.Windows.Forms.Application.DoEvents()
				Loop
				
				Call Flowsheet.AddBlock("Cycle_Organizer", Name)

			End If
			
			'Open the cycle organizer
			Call Simulation.LaunchFormView(Name & ".Define")
			
		Catch ex As Exception
			
			'Error has occured, display error message
			Call ADSIMShared.General.DisplayError("OpenCycOrg")
		End Try
		
	End Sub

	
	Protected Overrides Sub UserControl_Terminate()
        'Set Objects to nothing
        If Not FrmInputBox Is Nothing Then FrmInputBox.Dispose()
        FrmInputBox = Nothing

        MyBase.UserControl_Terminate()
	End Sub

	Private Sub UpdateStreams()
		
		Dim Stream As Object
        Dim stCtrlPath As String
        
		Dim MatInputDefined As Boolean
		Dim MatOutputDefined As Boolean
		
		MatInputDefined = False
		MatOutputDefined = False
		
		stCtrlPath = ControlContext.GetPath
		
		' For gas_Material_Connection streams, the first one whose input port belongs to this
		' block gets its Source_Unit_Type set, and the first whose output port belongs to it gets
		' its Destination_Unit_Type set. The loop stops once both are found.
		For Each Stream In Flowsheet.Streams
			
			With Stream
				
				If .TypeName Like "gas_Material_Connection" Then
					If .InputConnected And Not MatInputDefined Then
                        If .InputBlockPort.Parent.GetPath Like stCtrlPath Then
                            ' The value is written only when it differs, which avoids needless
                            ' writes to the flowsheet variable.
                            If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then _
                                .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            MatInputDefined = True
                        End If
					End If
					
					If .OutputConnected And Not MatOutputDefined Then
                        If .OutputBlockPort.Parent.GetPath Like stCtrlPath Then
                            If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then _
                                .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            MatOutputDefined = True
                        End If
					End If
					
					If MatInputDefined And MatOutputDefined Then Exit For
					
				End If
			End With
			
		Next Stream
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

    Private Sub cboOpt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOpt.SelectedIndexChanged

        If IsInitializing Then Exit Sub

        ' The index tells which of the two combos fired: 0 holds a text option and 1 a boolean
        ' one.
        Dim index As Short = cboOpt.GetIndex(eventSender)

        Dim IntOpt
        IntOpt = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOpt(index).Tag)
        Select Case index
            Case 0
                If IntOpt.Value <> cboOpt(index).Text Then _
                    IntOpt.Value = cboOpt(index).Text
            Case 1
                ' The boolean option's text is converted with CBool, so the combo entries must
                ' read as True or False.
                If IntOpt.Value <> CBool(cboOpt(index).Text) Then _
                    IntOpt.Value = CBool(cboOpt(index).Text)
        End Select
        lblOpt(0).Enabled = (cboOpt(1).Text Like "true")
        cboOpt(0).Enabled = lblOpt(0).Enabled
        IntOpt = Nothing

    End Sub
	
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click

        Dim Index As Short = cmdMain.GetIndex(eventSender)

        'Error handler
        Try

            Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Button indexes: 0 cycle organizer, 1 Specify, 2 Results, 3 help, 4 volume estimate.
            Select Case Index
                Case 0
                    'Cycle Organizer
                    Call OpenCycOrg()
                Case 1
                    'Specify
                    Call Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 2
                    'Results
                    Call Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 3
                    'Open help page
                    Call OpenHelp()
                Case 4
                    'Estimate Volume
                    Call EstimateVolume()
            End Select

            ' The cursor is reset on both the normal path and the error path.
            Cursor = System.Windows.Forms.Cursors.Default  'Re-Set cursor

        Catch ex As Exception
            'Error has occured, display error message
            Call ADSIMShared.General.DisplayError("cmdMain_Click")

            Cursor = System.Windows.Forms.Cursors.Default  'Restore cursor
        End Try

    End Sub
	
    Private Sub Gas_Int_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
