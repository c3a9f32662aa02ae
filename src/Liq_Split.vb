Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Liq_Split), "Liq_Split.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Split")> _
Partial Public Class Liq_Split
    Inherits UserControlBase
#Region "UserControlBase Overrides"
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 672
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
        ' UpdateStreams and the button handlers read ControlContext, so nothing runs until it is
        ' set.
        If ControlContext Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Stream unit types are updated before the global check so that the check sees the new
            ' values.
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("UserControl_Show")
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Sets Source_Unit_Type on streams whose InputBlockPort belongs to this block, and
    ''' Destination_Unit_Type on streams whose OutputBlockPort belongs to it, in each case to this
    ''' block's Model_Type. A unit type is written only when it does not already match.
    ''' </summary>
    Private Sub UpdateStreams()
        Dim iStream As Object, BlockPath As String
        Try
            BlockPath = ControlContext.GetPath
            For Each iStream In Flowsheet.Streams 'Check all streams
                ' Option Compare Text makes every Like test in this loop case-insensitive, for the
                ' type name, the block path and the unit type alike.
                With iStream
                    'UPGRADE_WARNING: Couldn't resolve default property of object iStream.TypeName. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    If .TypeName Like "liq_Material_Connection" Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object iStream.InputConnected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If .InputConnected Then 'Make sure we see the input streams
                            'UPGRADE_WARNING: Couldn't resolve default property of object iStream.InputBlockPort.Parent.GetPath. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If .InputBlockPort.Parent.GetPath Like BlockPath Then
                                'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.Model_Type.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                'UPGRADE_WARNING: Couldn't resolve default property of object iStream.Source_Unit_Type.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If
                        'UPGRADE_WARNING: Couldn't resolve default property of object iStream.OutputConnected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If .OutputConnected Then 'Make sure we see the output streams
                            'UPGRADE_WARNING: Couldn't resolve default property of object iStream.OutputBlockPort.Parent.GetPath. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If .OutputBlockPort.Parent.GetPath Like BlockPath Then
                                'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.Model_Type.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                'UPGRADE_WARNING: Couldn't resolve default property of object iStream.Destination_Unit_Type.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If
                    End If
                End With
            Next
        Catch
            ' The first stream that fails ends the loop, so later streams keep their old unit
            ' types. The error is shown here and is not passed on, so UserControl_Show still runs
            ' the global check.
            General.DisplayError("UpdateStreams")
        End Try
    End Sub

    ''' <summary>
    ''' This is the frame's height of 113, not the control's height of 119.
    ''' </summary>
    Public ReadOnly Property FormHeight() As Integer
        Get
            Return fraMain.Height
        End Get
    End Property

    ''' <summary>
    ''' This is the frame's width of 489, not the control's width of 503.
    ''' </summary>
    Public ReadOnly Property FormWidth() As Integer
        Get
            Return fraMain.Width
        End Get
    End Property

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' The index comes from SetIndex in the designer: 0 is Specify, 1 is Results and 2 is Help,
        ' whatever the tab order.
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case Index
                Case 0
                    'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.GetPath(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.GetPath(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2
                    OpenHelp()
            End Select
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Liq_Split_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
End Class
