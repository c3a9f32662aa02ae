' Binds a set of option text boxes to flowsheet variables found under this control's context path,
' and keeps a bed picture's layer count and a layer grid in step with the box tagged
' Number_Layers. UserControl_Show gives pbxBed and grdLayer the context, stamps connected streams,
' loads the values, builds the grid and then starts the picture's update timer. Edits commit on
' Enter or when a box loses focus. Option Compare Text makes Like and string comparisons
' case-insensitive.
Option Compare Text

Imports ADSIMShared.ADSIMConversion
Imports ADSIMShared.ADSIMFlowsheet
Imports ADSIMShared.General

Public Class IonX_Bed

    ''' <summary>
    ''' Each box's Tag is a variable name appended to the context path. Any failure ends the loop
    ''' and is reported through DisplayError.
    ''' </summary>
    Private Sub LoadValues()

        Dim nVar As Object

        Try
            For Each tbox As TextBox In txtOption
                nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & tbox.Tag)
                tbox.Text = nVar.Value

                ' Like without wildcards acts as a case-insensitive equality test. LNumLayers set
                ' here is what UserControl_Show passes to BuildTable.
                If tbox.Tag Like "Number_Layers" Then
                    pbxBed.LNumLayers = nVar.Value
                End If
            Next

            nVar = Nothing

        Catch
            DisplayError("LoadValues")
        End Try

    End Sub
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            HelpID = 536
        End Get
    End Property
    Protected Overrides Sub UserControl_Show()

        If ControlContext Is Nothing Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            pbxBed.ControlContext = ControlContext
            grdLayer.ControlContext = ControlContext

            ' The order matters: BuildTable needs the LNumLayers value that LoadValues sets.
            CheckTopology()
            LoadValues()

            grdLayer.BuildTable(pbxBed.LNumLayers)
            pbxBed.UpdateTimer.Enabled = True

            Cursor = Cursors.Default
        Catch
            DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CheckTopology()

        UpdateStreams()

        ADSIMChecks.BaseGlobalCheck(Flowsheet)

    End Sub

    ''' <summary>
    ''' Handles the first ionx_Material_Connection stream whose input port belongs to this block and
    ''' the first whose output port does, and copies the block's Model_Type into its
    ''' Source_Unit_Type or Destination_Unit_Type. The flags handle each side once, and the loop
    ''' stops when both are found.
    ''' </summary>
    Private Sub UpdateStreams()

        Dim MStream As Object

        Dim blnInput As Boolean = False
        Dim blnOutput As Boolean = False

        Dim strContextPath As String

        strContextPath = ControlContext.GetPath

        For Each MStream In Flowsheet.Streams
            With MStream
                If .TypeName Like "ionx_Material_Connection" Then
                    If .InputConnected And Not blnInput Then
                        If (.InputBlockPort.Parent.GetPath Like strContextPath) Then
                            ' A value is written only when it differs.
                            If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If

                            blnInput = True
                        End If
                    End If

                    If .OutputConnected And Not blnOutput Then
                        If (.OutputBlockPort.Parent.GetPath Like strContextPath) Then
                            If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If

                            blnOutput = True
                        End If
                    End If

                    If blnInput And blnOutput Then
                        Exit For

                    End If
                End If
            End With
        Next

    End Sub
    Public ReadOnly Property FormHeight() As Integer
        Get
            FormHeight = Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = Width
        End Get
    End Property

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        Select Case Index
            Case 0 : OpenHelp()
        End Select

    End Sub
    ''' <summary>
    ''' Escape restores the stored value. Enter commits only for box 0, the layer count. For other
    ''' boxes Enter only clears the key. Both keys end with KeyAscii 0.
    ''' </summary>
    Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtOption.GetIndex(eventSender)
        Dim nVar As Object
        On Error GoTo err_Renamed
        Cursor = Cursors.WaitCursor

        With txtOption.Item(Index)
            nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)

            Select Case KeyAscii
                Case System.Windows.Forms.Keys.Escape
                    .Text = nVar.Value
                    KeyAscii = 0
                Case System.Windows.Forms.Keys.Enter
                    Select Case Index
                        Case 0
                            If IsNumeric(.Text) Then
                                ' Entering "3" over a stored 2 sets the variable to 3, rebuilds
                                ' the grid for 3 layers and redraws the picture. Entering "0"
                                ' shows a message and reverts the box. A number outside the Short
                                ' range raises an error, which is handled at err_Renamed.
                                If CShort(.Text) >= 1 Then
                                    If nVar.Value <> CShort(.Text) Then
                                        ' The timer stays off while the count, grid and picture
                                        ' change, and is restarted afterward.
                                        pbxBed.UpdateTimer.Enabled = False

                                        nVar.Value = CShort(.Text)

                                        pbxBed.LNumLayers = CShort(.Text)
                                        grdLayer.BuildTable(pbxBed.LNumLayers)
                                        pbxBed.Refresh()

                                        pbxBed.UpdateTimer.Enabled = True
                                    End If
                                Else
                                    MsgBox("You must have 1 or more layers in the bed", MsgBoxStyle.Exclamation, ControlContext.TypeName)
                                    .Text = nVar.Value
                                End If
                            Else
                                MsgBox("The value you have entered is not numeric", MsgBoxStyle.Exclamation, ControlContext.TypeName)
                                .Text = nVar.Value
                            End If
                    End Select
                    KeyAscii = 0
            End Select

            nVar = Nothing
        End With

        Cursor = Cursors.Default

        GoTo EventExitSub
' The timer is re-enabled here because the error may have occurred after it was disabled. The key
' is also cleared.
err_Renamed:
        DisplayError("txtOption_KeyPress")
        Cursor = Cursors.Default
        pbxBed.UpdateTimer.Enabled = True
        KeyAscii = 0
EventExitSub:
        ' Writing back a zero key code marks the event handled, so the text box does not act on
        ' Enter or Escape itself.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtOption_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Leave
        Dim Index As Short = txtOption.GetIndex(eventSender)
        ' Leaving a box runs the same path as pressing Enter, so a layer count that was typed but
        ' not confirmed is still validated and committed.
        txtOption_KeyPress(txtOption.Item(Index), New System.Windows.Forms.KeyPressEventArgs(ChrW(System.Windows.Forms.Keys.Enter)))
    End Sub

    Private Sub IonX_Bed_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize


    End Sub
End Class
