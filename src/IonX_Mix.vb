' Keeps the connected material streams in line with this block's model type, and gives buttons
' that open its Specify and Results views or its help. When the control is shown, it first updates
' the streams, then adjusts the controls for "*_multi_nr" types, and then checks the flowsheet.
' All the stream and context access is late-bound. Because of Option Compare Text, every Like test
' here ignores case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports ADSIMShared
<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Mix")> _
<ToolboxBitmapAttribute(GetType(IonX_Mix), "IonX_Mix.ToolboxBitmap")> _
Public Class IonX_Mix
	Inherits UserControlBase

	''' <summary>
	''' The suffix of the type name picks the help topic, and "*_multi_nr" is tested first. For
	''' example, "IonX_Mix_nr3" fails the first two patterns and matches "*_nr3", giving 582. Any
	''' other name uses the base class value.
	''' </summary>
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get

               'IONX_MULTI_NR
			If ControlContext.TypeName Like "*_multi_nr" Then
				Return 568
               Else

                   'IONX_NR_2
                   If ControlContext.TypeName Like "*_nr2" Then
                       Return 575
                       'IONX_NR_3
                   ElseIf ControlContext.TypeName Like "*_nr3" Then
                       Return 582
                   Else
                       Return MyBase.HelpID
                   End If
               End If

           End Get
       End Property


	''' <summary>
	''' Does nothing without a context. The cursor is reset on both the success path and the error
	''' path, so it never stays as the wait cursor.
	''' </summary>
	Protected Overrides Sub UserControl_Show()
		If ControlContext Is Nothing Then Return
		Try
			Me.Cursor = Cursors.WaitCursor

			' Initialise data structures for all possible streams
			Call UpdateStreams()

               'If Model NR Disable Specify Button.
			cmdMain(0).Enabled = Not (ControlContext.TypeName Like "*_multi_nr")

			' For "*_multi_nr" types, this message replaces the label text. Specify has already
			' been disabled on the line above.
			If ControlContext.TypeName Like "*_multi_nr" Then
				lblModelType.Text = "There Are No Parameters To Adjust"
				lblModelType.TextAlign = ContentAlignment.MiddleCenter
			End If

			' Check other bits of the Flowsheet
               Call ADSIMChecks.BaseGlobalCheck(Flowsheet)

			Me.Cursor = Cursors.Default
		Catch
			Call General.DisplayError(("UserControl_Show"))
			Me.Cursor = Cursors.Default
		End Try
	End Sub


       ''' <summary>
       ''' Walks every flowsheet stream and acts only on "ionx_Material_Connection" streams. If the
       ''' stream's input port belongs to this block, it sets Source_Unit_Type to the block's
       ''' Model_Type. If the stream's output port belongs to this block, it sets
       ''' Destination_Unit_Type. The block is identified by comparing its path with the port
       ''' parent's path. One Try wraps the whole loop, so the first failure stops the loop and
       ''' reports the error.
       ''' </summary>
       Private Sub UpdateStreams()
           'This routine looks at all placed streams and checks their units, if not IonX units they are set as IonX Units and the units set for the block.
           Dim Current_Stream As Object
           Try
               Dim myKey As String = ControlContext.GetPath

               For Each Current_Stream In Flowsheet.Streams
                   With Current_Stream

                       If .TypeName Like "ionx_Material_Connection" Then                     'Only process IonX streams
                           If .InputConnected Then                                           'If Input From this block update
                               If .InputBlockPort.Parent.GetPath Like myKey Then              'If connected to this block
                                   ' The value is assigned only when it differs, so streams that
                                   ' already match are left untouched.
                                   If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Source_Unit_Type.Value = ControlContext.Model_Type.Value

                               End If
                           End If
                           If .OutputConnected Then                                       'If Output to this block update
                               If .OutputBlockPort.Parent.GetPath Like myKey Then         'If connected to this block
                                   If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                               End If
                           End If

                       End If

                   End With
               Next

           Catch
               Call General.DisplayError(("UpdateStreams"))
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
           ' Control array index: 0 is Specify, 1 is Results and 2 is Help. Any other index does
           ' nothing.
           Dim Index As Short = cmdMain.GetIndex(eventSender)
           Try
               Me.Cursor = Cursors.WaitCursor

               Select Case Index
                   Case 0 ' Specify...
                       ' The view name is the block path with ".Specify" appended.
                       Call Simulation.LaunchFormView((ControlContext.GetPath & ".Specify"))

                   Case 1 ' Results...
                       Call Simulation.LaunchFormView((ControlContext.GetPath & ".Results"))


                       'Help...
                   Case 2
                       Call OpenHelp()
               End Select

               Me.Cursor = Cursors.Default
           Catch
               Call General.DisplayError(("cmdMain_Click"))
               Me.Cursor = Cursors.Default
           End Try

       End Sub

       ''' <summary>
       ''' The resize handler is empty, so resizing changes nothing here.
       ''' </summary>
       Private Sub IonX_Mix_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

       End Sub
   End Class
