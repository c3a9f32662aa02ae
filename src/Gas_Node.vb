' Option panel for a gas node block. When shown, it fills each option combo box from the block's
' settings, which it resolves on the flowsheet. It then copies the block's model type onto the
' unit-type fields of every gas material connection whose upstream or downstream port belongs to
' this block. Picking a combo value writes the text back to the matching setting and repeats that
' stream sync. Option Compare Text makes every Like test below case-insensitive, and the patterns
' carry no wildcards, so they act as plain equality checks.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADSIMShared
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Node"), System.Drawing.ToolboxBitmap(GetType(Gas_Node), "Gas_Node.ToolboxBitmap")> Partial Public Class Gas_Node
	Inherits UserControlBase

       Protected Overrides ReadOnly Property HelpID() As Integer
           Get
               HelpID = 480
           End Get
       End Property

       Protected Overrides Sub UserControl_Show()

           ' Without a context there is no block path to resolve settings against, so the control
           ' stays unpopulated.
           If ControlContext Is Nothing Then Exit Sub
           Try

               Me.Cursor = Cursors.WaitCursor

               ' Settings are loaded and streams synced before the base global check runs on the
               ' flowsheet.
               LoadValues()
               UpdateStreams()

               'Call the base global check
               Call BaseGlobalCheck(Flowsheet)

               Me.Cursor = Cursors.Default

           Catch ex As Exception
               DisplayError("UserControl_Show")
               Me.Cursor = Cursors.Default
           End Try

       End Sub

       Private Sub LoadValues()

           Try

               Dim TmpControl As ComboBox
               Dim tSetting As Object
               For Each TmpControl In cboOption
                   ' Each combo's Tag names a setting relative to the block path. For example,
                   ' path "FS.N1" with Tag "Mode" resolves "FS.N1.Mode".
                   tSetting = Flowsheet.Resolve(ControlContext.GetPath() & "." & TmpControl.Tag)
                   LoadValidValues(TmpControl, tSetting)
               Next
               tSetting = Nothing

           Catch ex As Exception
               DisplayError("LoadValues")
           End Try

       End Sub

       Private Sub UpdateStreams()

           Try
               Dim PFDPath As String = ControlContext.GetPath()

               ' Scans all streams in the flowsheet, not just those attached to this block; the
               ' path tests below pick out the relevant ones.
               For Each gm_Conn As Object In ControlContext.Application.Simulation.Flowsheet.Streams

                   With gm_Conn

                       If .TypeName Like "gas_Material_Connection" Then

                           ' A connected input port means this stream leaves some block; only
                           ' streams leaving this block get their source type set.
                           If .InputConnected Then
                               'Update output stream of upstream block
                               If .InputBlockPort.Parent.GetPath() Like PFDPath Then
                                   ' Assigns only when the value differs, so an unchanged stream
                                   ' is not rewritten.
                                   If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                       .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                   End If
                               End If
                           End If

                           If .OutputConnected Then
                               If .OutputBlockPort.Parent.GetPath() Like PFDPath Then
                                   If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                       .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                   End If
                               End If
                           End If

                       End If

                   End With

               Next

           Catch ex As Exception
               DisplayError("UpdateStreams")
           End Try

       End Sub

	''' <summary>
	''' Both size properties report the main frame's dimensions rather than the control's own size.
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

	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
           ' Ignores change events raised while the control array is still being set up.
           If IsInitializing Then Exit Sub
           Dim Index As Short = cboOption.GetIndex(eventSender)

           Try

               Me.Cursor = Cursors.WaitCursor

               Dim tADSIMSetting As Object
               Dim tcboOption As System.Windows.Forms.ComboBox = cboOption.Item(Index)
               tADSIMSetting = Flowsheet.Resolve(ControlContext.GetPath & "." & tcboOption.Tag)

               ' Because the comparison ignores case, a selection that differs only in letter case
               ' is not written back and does not trigger a stream sync.
               If Not tADSIMSetting.Value Like tcboOption.Text Then
                   tADSIMSetting.Value = tcboOption.Text
                   UpdateStreams()
               End If
               tADSIMSetting = Nothing
               tcboOption = Nothing

               Me.Cursor = Cursors.Default

           Catch ex As Exception
               DisplayError("cboOption_SelectedIndexChanged")
               Me.Cursor = Cursors.Default
           End Try

       End Sub

       Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
           Dim Index As Short = cmdMain.GetIndex(eventSender)

           Try

               Me.Cursor = Cursors.WaitCursor

               ' Index 0 opens the block's Results form view and index 1 opens help; any other
               ' index only toggles the cursor.
               Select Case Index
                   Case 0  'results

                       Simulation.LaunchFormView(ControlContext.GetPath() & ".Results")
                   Case 1
                       Call OpenHelp()
               End Select

               Me.Cursor = Cursors.Default

           Catch ex As Exception
               DisplayError("cmdMain_Click")
               Me.Cursor = Cursors.Default
           End Try

       End Sub

       Private Sub Gas_Node_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

       End Sub

   End Class
