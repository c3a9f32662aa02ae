' Hosts the form for an ion-exchange split unit on a flowsheet. When shown, it copies the unit's
' model type onto every ionx material connection stream attached to it, then runs the
' flowsheet-wide check. Its buttons open the unit's Specify or Results forms, or help. Option
' Compare Text makes every Like test here case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices
Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(IonX_Split), "IonX_Split.ToolboxBitmap"), ProgId("SYBEREN380.IonX_Split")> Partial Public Class IonX_Split
Inherits UserControlBase


    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 604
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
        ' Without a bound block there is no path or model type to sync, so showing does nothing.
        If ControlContext Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Streams are stamped first so the global check sees the current unit types.
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("StartUp")
            ' The cursor is reset here as well, so a failure does not leave it busy.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub UpdateStreams()
        Dim thisStream As Object

        Try
            Dim path As String

            path = ControlContext.GetPath

            For Each thisStream In Flowsheet.Streams
                With thisStream
                    ' The pattern has no wildcards, so this is a type-name match that ignores
                    ' case.
                    If .TypeName Like "ionx_Material_Connection" Then
                        If .InputConnected Then
                            ' The block path is used as a Like pattern, so it matches this block's
                            ' path ignoring case.
                            If .InputBlockPort.Parent.GetPath Like path Then
                                ' It writes only when the value differs, so an unchanged stream is
                                ' left untouched.
                                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                            End If
                        End If
                        ' On the output side this block receives the stream, so its type goes to
                        ' the destination field.
                        If .OutputConnected Then
                            If .OutputBlockPort.Parent.GetPath Like path Then
                                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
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
            Return fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            Return fraMain.Width
        End Get
    End Property

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor
            With Simulation
                ' Index 0 opens Specify, 1 opens Results and 2 opens help; any other index does
                ' nothing.
                Select Case Index
                    Case 0
                        .LaunchFormView(ControlContext.GetPath & ".Specify")
                    Case 1
                        .LaunchFormView(ControlContext.GetPath & ".Results")
                    Case 2
                        OpenHelp()
                End Select
            End With
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub IonX_Split_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
