' Keeps the unit-type fields of this block's connected gas material streams in step with the
' block's model type whenever the control is shown, then runs a flowsheet-wide check. A button
' array opens the block's Specify form view or its help. Option Compare Text makes every Like
' comparison below case-insensitive.
Option Compare Text

Imports ADSIMShared

<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_HeatX"),
 System.Drawing.ToolboxBitmap(GetType(Gas_HeatX), "Gas_HeatX.ToolboxBitmap")>
Partial Public Class Gas_HeatX
    Inherits UserControlBase

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides ReadOnly Property HelpID As Integer
        Get
            Return 465
        End Get
    End Property


    'UPGRADE_WARNING: Event UserControl.Show has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    Protected Overrides Sub UserControl_Show()

        ' With no context there is no path or model type to match streams against, so nothing
        ' runs.
        If (ControlContext Is Nothing) Then
            Return
        End If

        ' The cursor is restored on both the success and the error path.
        Try
            Me.Cursor = Cursors.WaitCursor
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Matches streams to this block by comparing each end's owning block path with this block's
    ''' path, and copies the model type only when it differs.
    ''' </summary>
    Private Sub UpdateStreams()

        Try

            Dim o As Object
            Dim IFound As Object = False
            Dim OFound As Boolean = False
            Dim MyPath As String

            MyPath = ControlContext.GetPath()

            For Each o In Flowsheet.Streams
                With o
                    ' With no wildcard characters, Like works as a case-insensitive equality test
                    ' here.
                    If (.TypeName Like "gas_Material_Connection") Then
                        If (.InputConnected) Then
                            If (.InputBlockPort.Parent.GetPath Like MyPath) Then
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                                ' A stream whose input port sits on this block leaves this block,
                                ' so it counts as the outlet.
                                OFound = True
                            End If
                        End If
                        If (.OutputConnected) Then
                            If (.OutputBlockPort.Parent.GetPath Like MyPath) Then
                                If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                                ' A stream whose output port sits on this block enters this block,
                                ' so it counts as the inlet.
                                IFound = True
                            End If
                        End If
                        ' The scan stops once one inlet and one outlet stream have been found, so
                        ' later streams are not visited.
                        If (IFound And OFound) Then Exit For
                    End If
                End With
            Next
        Catch
            General.DisplayError("UpdateStreams")
        End Try

    End Sub


    'WARNING.  This Value changed (Wizard Help)
    'Control FormHeight Value Changed To 87
    'And The Form Auto Fitted By ADSIMEngine, But NOT Rescaled By ADSIMEngine

    'WARNING.  This Value changed (Wizard Help)
    'Control FormWidth Value Changed To 501
    'And The Form Auto Fitted By ADSIMEngine, But NOT Rescaled By ADSIMEngine
    Public ReadOnly Property FormHeight() As Integer
        Get
            ' The reported size is the main frame's size, not the control's size.
            Return fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            Return fraMain.Width
        End Get
    End Property

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Gives the position of the clicked button within the cmdMain array.
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Select Case Index
                Case 0 '-- Specify
                    ' For a block path of "B1", this opens the view "B1.Specify".
                    Simulation.LaunchFormView(ControlContext.GetPath() & ".Specify")

                Case 1 '-- Help
                    OpenHelp()

            End Select
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch
            General.DisplayError("cmdMain_Click")
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The handler is empty, so resizing has no effect on the layout.
    ''' </summary>
    Private Sub Gas_HeatX_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

End Class
