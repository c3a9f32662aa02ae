' Sets up the gas-layer settings panel when it is shown, then resets each stage's variable
' specifications to match the chosen options. On show, it selects the first tab, loads and enables
' the controls, then sets specs for composition, gas velocity and the three temperatures for every
' stage counted in txtOption(1). Spec edits run after Flowsheet.DisableIncrementalUpdate and
' before EnableIncrementalUpdate, which is called on both the success and error paths. Option
' Compare Text makes every Like test case-insensitive, so "Free" matches "free".
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADSIMCommon
Imports ADSIMInterface
Imports ADSIMShared.General
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms


Partial Public Class Gas_Layer
	Inherits UserControlBase

	'''''' Control variables

	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			' When lLastID is zero, the topic follows the current tab. For example, tab 2 gives
			' 43, and any index outside 0–6 gives 16.
			If lLastID = 0 Then
				Select Case stbOption.SelectedIndex
					Case 0
						HelpID = 18
					Case 1
						HelpID = 24
					Case 2
						HelpID = 43
					Case 3
						HelpID = 80
					Case 4
						HelpID = 108
					Case 5
						HelpID = 143
					Case 6
						HelpID = 160
					Case Else
						HelpID = 16
				End Select
			Else
				HelpID = lLastID
			End If
		End Get
	End Property

	Protected Overrides Sub UserControl_Show()
		If ControlContext Is Nothing Then Return
		Try
			stbOption.SelectedIndex = 0
			' DoEvents lets the tab switch repaint before the wait cursor and loading begin.
			System.Windows.Forms.Application.DoEvents()

			Cursor = System.Windows.Forms.Cursors.WaitCursor

			''''' Load values common to all multistage contactor files '''''

			LoadValues()

			''''' Enable controls '''''

			EnableControls()

			InitialVelocitiesTemperature()
			Cursor = System.Windows.Forms.Cursors.Default
		Catch
			DisplayError("UserControl_Show")
			Cursor = System.Windows.Forms.Cursors.Default
		End Try
	End Sub

	Private Sub InitialVelocitiesTemperature()
		Dim Comp As Object

		Try
			Flowsheet.UpdateVariables()
			Flowsheet.DisableIncrementalUpdate()

			With ControlContext

				If cboOption(4).Text Like "constant pressure & velocity" Then
					' txtOption(1) holds the stage count. Non-numeric text makes CShort throw,
					' which lands in the Catch.
					For i As Short = 1 To CShort(txtOption(1).Text)
						For Each Comp In .Componentlist.Components
							If Not .Y(i, Comp).Spec Like "initial" Then .Y(i, Comp).Spec = "initial"
						Next

						If Not .Vg(i).Spec Like "free" Then .Vg(i).Spec = "free"
					Next
				Else

					Dim iNumberOfFreeVelocities As Short = 0
					Dim iNumberOfInitialComps As Short = 0

					For Each Comp In .Componentlist.Components
						' This counts components whose first-stage composition is free, despite
						' the variable's name.
						If .Y(1, Comp).Spec Like "free" Then iNumberOfFreeVelocities += 1 'This handles spec cases 1a, 1c, and 2a
						If .Y(1, Comp).Spec Like "initial" Then iNumberOfInitialComps += 1
					Next

					' With three components, one free and two initial, the existing specs are
					' kept. Any other mix, such as none free, rewrites every stage: the first
					' listed component becomes free, the rest initial, and Vg initial.
					If iNumberOfFreeVelocities <> 1 Or iNumberOfInitialComps <> (.Componentlist.Components.Count - 1) Then
						'This handles cases 1b, 2b, 2c, 2d 
						For i As Short = 1 To CShort(txtOption(1).Text)
							Dim Spec1Set As Boolean = False

							For Each Comp In .Componentlist.Components
								If Not Spec1Set Then
									'This handles part c of cases 1 & 2
									.Y(i, Comp).Spec = "free"
									Spec1Set = True
								Else
									'This handles part a of cases 1 & 2
									.Y(i, Comp).Spec = "initial"
								End If
							Next

							If Not .Vg(i).Spec Like "initial" Then .Vg(i).Spec = "initial"
						Next
					End If
				End If

				Dim lCalcType As Boolean = cboOption(13).Text Like "isothermal"
				' Ts follows Tg, and is free only in the isothermal case.
				Dim bTemperatureCommonToBothLayers As Boolean = lCalcType
				Dim bUsingCoolingWall As Boolean = Not ((Not cboOption(13).Text Like "isothermal") And cboOption(18).Text Like "rigorous")

				For i As Short = 1 To CShort(txtOption(1).Text)
					If lCalcType Then
						If Not .Tg(i).Spec Like "free" Then .Tg(i).Spec = "Free"
					Else
						If Not .Tg(i).Spec Like "initial" Then .Tg(i).Spec = "Initial"
					End If

					If bTemperatureCommonToBothLayers Then
						If Not .Ts(i).Spec Like "free" Then .Ts(i).Spec = "Free"
					Else
						If Not .Ts(i).Spec Like "initial" Then .Ts(i).Spec = "Initial"
					End If

					' Tw is free only when the calculation is not isothermal and cboOption(18) is
					' neither rigorous nor adiabatic. Otherwise it is initial.
					If bUsingCoolingWall And Not cboOption(13).Text Like "isothermal" And Not cboOption(18).Text Like "adiabatic" Then
						If Not .Tw(i).Spec Like "free" Then .Tw(i).Spec = "Free"
					Else
						If Not .Tw(i).Spec Like "initial" Then .Tw(i).Spec = "Initial"
					End If
				Next
			End With

			Flowsheet.EnableIncrementalUpdate()

		Catch
			DisplayError("InitialVelocitiesTemperature")
			' Re-enabling here too keeps an error from leaving incremental updates switched off.
			Flowsheet.EnableIncrementalUpdate()
		End Try
	End Sub
End Class
