' Keeps the unit-type fields of connected ion-exchange material streams in step with this valve
' block's model type, and lets the user open the block's specification form, results form or help.
' When shown with a context, the control runs the stream update and then the base class's global
' checks on the flowsheet. Buttons build form paths from the block's own path. Option Compare Text
' makes every Like test below case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports ADSIMShared
<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Valve"), System.Drawing.ToolboxBitmap(GetType(IonX_Valve), "IonX_Valve.ToolboxBitmap")> _
Public Class IonX_Valve
	Inherits UserControlBase
	
	Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            HelpID = 611
        End Get
    End Property
	
	
    ''' <summary>
    ''' Does nothing until a ControlContext exists, because the stream update and form paths both
    ''' read the block's path and model type from it.
    ''' </summary>
    Protected Overrides Sub UserControl_Show()
        '---------------------------------------------------------------------------------------
        ' Procedure : UserControl_Show
        ' Date      : 11/9/2000
        '---------------------------------------------------------------------------------------
        If ControlContext Is Nothing Then Exit Sub

        Try
            ' The cursor is reset on both the success and the error path, so it never stays on the
            ' wait cursor.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Stream types are refreshed before the global checks so that those checks see the
            ' current model type.
            Call UpdateStreams()

            'Perform global block checks
            Call BaseGlobalCheck(Flowsheet)

            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            Call DisplayError("StartUp")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Copies this block's model type onto each ion-exchange stream touching it: as the source type
    ''' on streams leaving the block and as the destination type on streams entering it. Any error
    ''' is reported instead of being thrown.
    ''' </summary>
    Private Sub UpdateStreams()
        '---------------------------------------------------------------------------------------
        ' Procedure : UpdateStreams
        ' Date      : 3/19/2003
        '---------------------------------------------------------------------------------------
        Try
            Dim strPathID As String
            Dim Stream
            Dim bInletDone As Object
            Dim bOutletDone As Boolean

            bInletDone = False
            bOutletDone = False
            ' The block path is used as the Like pattern for matching each stream's end-block
            ' path.
            strPathID = ControlContext.GetPath()

            For Each Stream In Flowsheet.Streams
                If Stream.TypeName Like "ionx_Material_Connection" Then
                    If Stream.InputConnected Then
                        If Stream.InputBlockPort.Parent.GetPath Like strPathID Then
                            ' The value is written only when it differs, which avoids needless
                            ' writes to the stream.
                            If Not (Stream.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                Stream.Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                            ' A stream whose input end is on this block leaves the block, so this
                            ' marks the outlet side as handled.
                            bOutletDone = True
                        End If
                    End If
                    If Stream.OutputConnected Then
                        If Stream.OutputBlockPort.Parent.GetPath Like strPathID Then
                            If Not (Stream.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                Stream.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                            bInletDone = True
                        End If
                    End If
                    ' The scan stops once one inlet and one outlet are handled. For example, if
                    ' stream 1 enters the block and stream 3 leaves it, the loop exits at stream
                    ' 3, and a stream 4 that also leaves the block keeps its old source type.
                    If bInletDone And bOutletDone Then Exit For
                End If
            Next
        Catch
            Call DisplayError("UpdateStreams")
        End Try

    End Sub

    '--------------------------------------------------------------------------------
    ' Procedure : FormHeight
    ' DateTime  : 5/14/2003
    ' Purpose   : Returns the height of the form
    '--------------------------------------------------------------------------------
    Public ReadOnly Property FormHeight() As Integer
        Get
            ' Reports the main frame's size rather than the control's own size.
            FormHeight = fraMain.Height
        End Get
    End Property

    '--------------------------------------------------------------------------------
    ' Procedure : FormWidth
    ' DateTime  : 5/14/2003
    ' Purpose   : Returns the width of the form
    '--------------------------------------------------------------------------------
    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = fraMain.Width
        End Get
    End Property

    ''' <summary>
    ''' The button index comes from the button array. Index 0 opens the block's .Specify form, 1
    ''' opens its .Results form, 2 opens help, and any other index does nothing.
    ''' </summary>
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        '---------------------------------------------------------------------------------------
        ' Procedure : cmdMain_Click
        ' DateTime  : 12/23/2005
        '---------------------------------------------------------------------------------------
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Select Case Index
                Case 0 'Show flow specifications
                    Call Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1 'Show Results
                    Call Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2 'Show Help
                    OpenHelp()
            End Select
            Me.Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            Call DisplayError("cmdMain_Click")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

    End Sub

    Private Sub IonX_Valve_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

    End Sub
End Class
