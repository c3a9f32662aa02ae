' Keeps the liquid material streams attached to this flowsheet block tagged with the block's model
' type, then runs the shared global flowsheet check. UserControl_Show calls UpdateStreams first
' and BaseGlobalCheck second, both under a wait cursor. The cursor is reset whether the calls
' succeed or fail. Two buttons open the block's Results form or its help.
Option Compare Text

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Liq_Mix), "Liq_Mix.ToolboxBitmap")>
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Mix")>
Partial Public Class Liq_Mix
    Inherits UserControlBase

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 650
        End Get
    End Property

#Region "Flowsheet"

    Protected Overrides Sub UserControl_Show()

        ' Without a context there is no block path or model type to read, so nothing is updated or
        ' checked.
        If ControlContext Is Nothing Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            UpdateStreams()

            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Cursor = Cursors.Default

        Catch
            DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub UpdateStreams()

        Try

            ' The block's path is compared with each connected stream end's parent block to find
            ' the streams attached to this block.
            Dim Path As String = ControlContext.GetPath()

            For Each Strm In Flowsheet.Streams
                With Strm
                    ' Option Compare Text makes these Like tests case-insensitive, so the type
                    ' name and paths match regardless of case.
                    If .TypeName Like "liq_Material_Connection" Then

                        If .InputConnected Then
                            If .InputBlockPort.Parent.GetPath Like Path Then
                                ' The type is written only when it differs, so matching streams
                                ' are left unchanged; outlet ends get the same treatment on their
                                ' destination type.
                                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If

                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like Path Then
                                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If

                    End If
                End With
            Next


        Catch
            DisplayError("UpdateStreams")
        End Try

    End Sub

#End Region

#Region "Particular"

    Public ReadOnly Property FormHeight() As Integer
        Get
            FormHeight = Me.fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = Me.fraMain.Width
        End Get
    End Property


    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Index 0 launches this block's Results form view and index 1 opens help; any other index
        ' does nothing.
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Cursor = Cursors.WaitCursor

            Select Case Index
                Case 0 : Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 1 : OpenHelp()

            End Select

            Cursor = Cursors.Default
        Catch
            DisplayError("cmdMain_Click")
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub Liq_Mix_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub


#End Region

End Class
