' Keeps the material streams attached to this block labelled with its model type, and gives
' buttons that open its Specify and Results forms or help. When the control is shown,
' UpdateStreams runs first and then BaseGlobalCheck on the flowsheet. Option Compare Text makes
' every Like test here ignore case.
Option Compare Text

Imports ADSIMShared
Imports ADSIMShared.ADSIMChecks

<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_FDist"), System.Drawing.ToolboxBitmap(GetType(IonX_FDist), "IonX_FDist.ToolboxBitmap")> Partial Public Class IonX_FDist

#Region "Main Code"
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 552
        End Get
    End Property
    Protected Overrides Sub UserControl_Show()

        ' Without a context there is no path or model type to compare streams against, so the
        ' control skips its update and the check.
        If ControlContext Is Nothing Then Exit Sub
        Try

            Cursor = Cursors.WaitCursor

            'Update streams
            UpdateStreams()

            ' Runs after UpdateStreams so the check sees the unit types just written.
            BaseGlobalCheck(Flowsheet)

            Cursor = Cursors.Default
        Catch
            General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try
        Exit Sub
    End Sub
    Private Sub UpdateStreams()
        ' update the stream
        Try
            Dim an_Object As Object
            Dim path As String
            path = ControlContext.GetPath
            For Each an_Object In Flowsheet.Streams
                With an_Object
                    ' A stream can touch this block at its input, its output or both, so each end
                    ' is tested on its own.
                    If .TypeName Like "ionx_Material_Connection" Then
                        If .InputConnected Then
                            If .InputBlockPort.Parent.GetPath Like path Then
                                ' The value is written only when it differs, so matching streams
                                ' are left untouched.
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If
                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like path Then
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
    ''' <summary>
    ''' Reports the main frame's size, not the control's own.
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

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Index 0 opens the Specify form, 1 the Results form and 2 the help; any other index does
        ' nothing but reset the cursor.
        Dim index As Short = cmdMain.GetIndex(eventSender)
        Try

            Cursor = Cursors.WaitCursor

            Select Case index
                Case 0
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2
                    OpenHelp()
            End Select

            Cursor = Cursors.Default
        Catch
            General.DisplayError("cmdMain_Click")
            Cursor = Cursors.Default
        End Try
        Exit Sub
    End Sub
    Private Sub IonX_FDist_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

#End Region

End Class
