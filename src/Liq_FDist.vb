' Configures a liquid feed distributor block and keeps its connected liquid streams in step with
' it. When the control is shown, it writes the block's model type onto the matching end of each
' liquid material stream attached to the block, then runs the flowsheet-wide check. Buttons open
' the block's Specify or Results form, or help. Option Compare Text makes every Like comparison
' here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Liq_FDist), "Liq_FDist.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_FDist")> Partial Public Class Liq_FDist
    Inherits UserControlBase

    Private Const sFormSubCaption As String = "Configure Liquid Feed Distributor"

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 635
        End Get
    End Property

    '=====================================================
    Protected Overrides Sub UserControl_Show()
        '=====================================================

        'If called from initialize, then just exit

        If ControlContext Is Nothing Then Exit Sub

        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Streams are updated before the global check so that the check sees the unit types
            ' just written.
            UpdateStreams()

            Call ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch
            ' The cursor is also reset here so that a failure does not leave the wait cursor
            ' showing.
            DisplayError("UserControl_Show")
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    '=====================================================
    Private Sub UpdateStreams()
        Dim sBlockPath As String
        Dim strmobj As Object

        Try

            ' The block path is read once and compared with the owning block of each stream end.
            sBlockPath = ControlContext.GetPath

            For Each strmobj In Flowsheet.Streams
                With strmobj
                    ' The pattern has no wildcards, so Like acts here as a case-insensitive
                    ' equality test, and only liquid material connections are touched.
                    If .TypeName Like "liq_Material_Connection" Then
                        If .InputConnected Then
                            If .InputBlockPort.Parent.GetPath Like sBlockPath Then
                                ' The value is assigned only when it differs. The two ends are
                                ' checked separately, so a stream that leaves and re-enters this
                                ' block gets both types set.
                                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If

                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like sBlockPath Then
                                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If
                    End If
                End With
            Next strmobj

        Catch
            ' Any error stops the loop, so streams after the failing one are left unchanged.
            Call DisplayError("UpdateStreams")
        End Try

    End Sub

    Public ReadOnly Property FormHeight() As Integer
        Get
            ' Reports the main frame's size rather than the control's own size.
            FormHeight = fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = fraMain.Width
        End Get
    End Property

    '=============================================================
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Index tells which button of the cmdMain array raised the click.
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        '=============================================================

        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Any index other than 0, 1 or 2 does nothing apart from the cursor change.
            Select Case Index

                Case 0
                    ' The form name is appended to the block's path, for example path plus
                    ' ".Specify".
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")

                Case 2
                    OpenHelp()

            End Select

            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch
            DisplayError("cmdMain_Click")
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Resizing does no layout, so the child controls keep their designed positions.
    ''' </summary>
    Private Sub Liq_FDist_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

End Class
