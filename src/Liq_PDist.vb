' Keeps this unit's liquid material connection streams labelled with the unit's model type, and
' hosts its Specify, Results and Help buttons. Showing the control walks every flowsheet stream
' and copies the model type into the source or destination field of any connection whose port
' belongs to this unit. It then runs the flowsheet-wide check. Text comparison makes each Like
' test below case-insensitive.
Option Compare Text

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Liq_PDist), "Liq_PDist.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_PDist")> _
Partial Public Class Liq_PDist
    Inherits UserControlBase

    Protected Overrides ReadOnly Property HelpID As Integer
        Get
            Return 657
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()

        ' Without a context there is no unit path or model type, so nothing is updated or checked.
        If ControlContext Is Nothing Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            ' Runs first, so the check that follows sees streams already carrying this unit's
            ' type.
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Cursor = Cursors.Default

        Catch
            General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub UpdateStreams()

        Try

            Dim UnitPath As String = ControlContext.GetPath
            Dim Stream As Object

            ' Streams are late-bound Objects, so the members used below are resolved at run time.
            For Each Stream In Flowsheet.Streams

                With Stream

                    'Input Stream
                    If .TypeName Like "liq_Material_Connection" Then
                        If .InputConnected Then
                            ' This unit owns the stream's input port, so it is the stream's
                            ' source.
                            If .InputBlockPort.Parent.GetPath Like UnitPath Then
                                ' Writes only when the value differs, leaving streams that already
                                ' match untouched.
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If

                        'Output Stream
                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like UnitPath Then
                                If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If
                    End If

                End With

            Next

        Catch
            General.DisplayError("UpdateStreams")
        End Try

    End Sub

    Public ReadOnly Property FormHeight() As Integer
        Get
            ' Reports the main frame's size, not the control's own.
            Return fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            Return fraMain.Width
        End Get
    End Property


    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click

        Dim Index As Short = cmdMain.GetIndex(CType(eventSender, Button))

        Try

            Cursor = Cursors.WaitCursor

            ' Any index other than 0 to 2 falls through and only resets the cursor.
            Select Case Index

                Case 0 'Specify
                    ' The view path is the unit path plus a suffix, so a unit at X opens
                    ' X.Specify.
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

                Case 1 'Results
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")

                Case 2 'Help
                    OpenHelp()

            End Select

            Cursor = Cursors.Default

        Catch

            General.DisplayError("cmdMain_Click")
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub Liq_PDist_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
    End Sub
End Class
