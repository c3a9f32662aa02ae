' When the control is shown, it finds every ionx_Material_Connection stream attached to this block
' and copies the block's model type into that stream's source or destination unit type, depending
' on which end touches the block. It then runs the global check on the flowsheet. The buttons open
' the block's Specify form, its Results form or help. Each step reports its own name on error and
' puts the cursor back. Option Compare Text makes every Like comparison here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Public Class IonX_PDist
	Inherits UserControlBase
	
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			Return 589
		End Get
	End Property
	
	Protected Overrides Sub UserControl_Show()
        ' Without a context there is no block path or model type, so nothing runs.
        If (ControlContext Is Nothing) Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("StartUp")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
    End Sub

    Private Sub UpdateStreams()

        Try
            ' Used as a Like pattern, so any *, ?, # or [ ] in the path act as wildcards rather
            ' than literal characters.
            Dim ControlPath As String = ControlContext.GetPath() 'used to find material steams connected to this block


            ' Late-bound Object; stream members are resolved at run time under Option Strict Off.
            Dim i As Object
            For Each i In Flowsheet.Streams
                With i
                    If .TypeName Like "ionx_Material_Connection" Then


                        If .InputConnected Then
                            If .InputBlockPort.Parent.GetPath Like ControlPath Then

                                ' Writes only when the value differs; with text comparison, a
                                ' value that differs only in case is left unchanged.
                                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If
                        ' A stream with both ends on this block gets both fields set.
                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like ControlPath Then
                                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If


                    End If
                End With
            Next

        Catch
            ' Any failure ends the loop, so streams after the failing one are not updated.
            ADSIMShared.General.DisplayError("UpdateStreams")
            Exit Sub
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
	
	Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
		Dim Index As Short = cmdMain.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor

            ' An index other than 0–2 does nothing, and the cursor is still reset.
            Select Case Index

                Case 0 'Opens Specification Window
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

                Case 1 'Models Resuts
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")

                Case 2 'Opens Block Help Window
                    OpenHelp()

            End Select
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
    End Sub

    Private Sub IonX_PDist_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

End Class
