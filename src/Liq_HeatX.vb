Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports ADSIMShared
Imports General = ADSIMShared.General
Imports ADSIMShared.FormUtilities

Partial Public Class Liq_HeatX
    Inherits UserControlBase

	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			HelpID = 800
		End Get
	End Property

	'handle Form Show event
	Protected Overrides Sub UserControl_Show()

		'DO NOT REMOVE THIS LINE
		If ControlContext Is Nothing Then Exit Sub

		Try

			Me.Cursor = Cursors.WaitCursor


			'set streams connected to this block
			UpdateStreams()

			'iterate through ports on block (inports,outports) setting flags
			ADSIMChecks.BaseGlobalCheck(Flowsheet)

			Me.Cursor = Cursors.Default

		Catch
			General.DisplayError("UserControl_Show")
			' The cursor is reset here too, so an error never leaves the wait cursor showing.
			Me.Cursor = Cursors.Default
		End Try

	End Sub

#Region " utilities "

	'set connected stream unit type according to ModelType
	Private Sub UpdateStreams()

		Dim stream As Object
		Dim ParentPath As String = ControlContext.GetPath
		Dim GotSource As Boolean, GotDestination As Boolean


		' Streams are late-bound (Option Strict Off), so a missing member fails only at run time,
		' inside the caller's Try.
		For Each stream In Flowsheet.Streams

			With stream
				'just consider material connections
				If .TypeName Like "liq_Material_Connection" Then


					' Option Compare Text makes Like case-insensitive. The first stream leaving this
					' block and the first entering it get its model type, and the scan stops once
					' both are set.
					If Not GotSource Then

						'connected to this block ?
						If .InputConnected Then
							' ParentPath is the Like pattern, so any *, ?, # or [ in the path acts
							' as a wildcard.
							If .InputBlockPort.Parent.GetPath Like ParentPath Then

								'set unit type to the model type
								If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
									.Source_Unit_Type.Value = ControlContext.Model_Type.Value
								End If

								GotSource = True

							End If

						End If

					End If
					If Not GotDestination Then

						If .OutputConnected Then
							If .OutputBlockPort.Parent.GetPath Like ParentPath Then

								'set unit type to the model type
								If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
									.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
								End If
								GotDestination = True

							End If
						End If
					End If
					If GotSource And GotDestination Then Exit For
				End If
			End With
		Next stream

	End Sub




    Public ReadOnly Property FormHeight() As Integer
        Get
            ' The size comes from the inner frame (489x81), not the control (503x87).
            FormHeight = fraMain.Height
        End Get
    End Property
    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = fraMain.Width
        End Get
    End Property

#End Region

	Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
		' Indices come from SetIndex in the designer: 0 is Specify and 1 is Help.
		Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try

            Me.Cursor = Cursors.WaitCursor


            Select Case Index
                Case 0
                    'open specification table
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    OpenHelp()
            End Select

            Me.Cursor = Cursors.Default

        Catch
            General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

	

	Private Sub Liq_HeatX_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize


    End Sub

    
End Class
