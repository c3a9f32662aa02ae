Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Imports ADSIMShared

<ProgId("SYBEREN380.Liq_Bed")> _
<ToolboxBitmapAttribute(GetType(Liq_Bed), "Liq_Bed.ToolboxBitmap")> _
Public Class Liq_Bed
	Inherits UserControlBase
	
	''' <summary>
	''' Copies model values into the controls. IsInitializing is True for the duration, so the
	''' change handlers do not write these values back to the model.
	''' </summary>
	Private Sub LoadValues()
		
		Try
			
			'Disable Events
			IsInitializing = True
			
			Dim nVar As Object
			Dim lbox As Object
			'UPGRADE_WARNING: Couldn't resolve default property of object lbox. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			For Each lbox In txtOption
				'UPGRADE_WARNING: Couldn't resolve default property of object nVar. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & lbox.Tag)
				lbox.Text = nVar.Value
				' The picture's layer count is the source used later to build the layer table.
				If lbox.Tag Like "Number_Layers" Then pbxBed.LNumLayers = nVar.Value
			Next 
			
			'UPGRADE_WARNING: Couldn't resolve default property of object lbox. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			For Each lbox In cboOption
				'UPGRADE_WARNING: Couldn't resolve default property of object nVar. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & lbox.Tag)
				'UPGRADE_WARNING: Couldn't resolve default property of object LoadValidValues(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				Call General.LoadValidValues(lbox, nVar)
			Next 
			
			' The orientation combo and its label are usable only while hydrostatic head
			' calculations are on.
			If Flowsheet.Global.LiqHydroHead.Value = True Then
				chkOption(0).CheckState = System.Windows.Forms.CheckState.Checked
				lblOption(1).Enabled = True
				cboOption(1).Enabled = True
			Else
				chkOption(0).CheckState = System.Windows.Forms.CheckState.Unchecked
				lblOption(1).Enabled = False
				cboOption(1).Enabled = False
			End If
			
			'Re-enable Events
			IsInitializing = False
			
			'UPGRADE_NOTE: Object nVar may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			nVar = Nothing
			'UPGRADE_NOTE: Object lbox may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			lbox = Nothing
			
		Catch 
			
			Call General.DisplayError("LoadValues")
			IsInitializing = False
			
		End Try
		
	End Sub
	
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			HelpID = 619
		End Get
	End Property
	
	''' <summary>
	''' Does nothing until a ControlContext is assigned.
	''' </summary>
	Protected Overrides Sub UserControl_Show()
		
		'exit if control context is not set
		If ControlContext Is Nothing Then Exit Sub
		
		Try
			
			'Change cursor to hourglass
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			' Both child controls receive the context before any values are loaded.
			grdLayer.ControlContext = Me.ControlContext
			pbxBed.ControlContext = Me.ControlContext
			
			' Stream unit types are brought in line and the global check runs before the model
			' values are read.
			Call CheckTopology()
			Call LoadValues()
			
			' Must follow LoadValues, which sets LNumLayers.
			grdLayer.BuildTable((pbxBed.LNumLayers))
			
			'Enable the update timer
			pbxBed.UpdateTimer.Enabled = True
			
			'Change cursor back to default
			Cursor = System.Windows.Forms.Cursors.Default
			
		Catch 
			
			Call General.DisplayError("UserControl_Show")
			Cursor = System.Windows.Forms.Cursors.Default
			
		End Try
		
	End Sub
	
	''' <summary>
	''' Streams are updated before the global check, so the check sees the corrected unit types.
	''' </summary>
	Private Sub CheckTopology()
		' Add the global base check
		Call UpdateStreams()
		Call ADSIMChecks.BaseGlobalCheck(Flowsheet)
		
	End Sub
	
	
	''' <summary>
	''' Sets the unit type on the first stream entering this block and the first stream leaving it
	''' to this block's model type.
	''' </summary>
	Private Sub UpdateStreams()
		Dim stream As Object
		Dim sbp As String
		Dim s1set, s2set As Boolean
		
		s1set = False
		s2set = False
		
		'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.GetPath(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		sbp = ControlContext.GetPath
		
		'UPGRADE_WARNING: Couldn't resolve default property of object stream. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		For Each stream In Flowsheet.Streams
			With stream
				' Under Option Compare Text, Like without wildcards is a case-insensitive match.
				If .TypeName Like "liq_Material_Connection" Then
					' Once the inlet stream is found, later inlet streams are left alone.
					If .InputConnected And Not s1set Then
						If .InputBlockPort.Parent.GetPath Like sbp Then
							' Writes only when the type differs, so a stream already in line is
							' not touched.
							If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
								'UPGRADE_WARNING: Couldn't resolve default property of object stream.Source_Unit_Type.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
								.Source_Unit_Type.Value = ControlContext.Model_Type.Value
							End If
							s1set = True
						End If
					End If
					' Once the outlet stream is found, later outlet streams are left alone.
					If .OutputConnected And Not s2set Then
						If .OutputBlockPort.Parent.GetPath Like sbp Then
							If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
								'UPGRADE_WARNING: Couldn't resolve default property of object stream.Destination_Unit_Type.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
								.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
							End If
							s2set = True
						End If
					End If
					' Stops scanning once both ends are found. If either end is missing, every
					' stream is visited.
					If s1set And s2set Then Exit For
				End If
			End With
		Next 
		
	End Sub
	
	
	Public ReadOnly Property FormHeight() As Integer
		Get
			FormHeight = Me.Height
		End Get
	End Property
	
	Public ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = Me.Width
		End Get
	End Property
	
	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
		' Ignores selection changes raised while LoadValues fills the combo.
		If IsInitializing Then Exit Sub
		Dim Index As Short = cboOption.GetIndex(eventSender)
		
		Try
			
			'Change cursor to hourglass
			Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			Dim nVar As Object
			Dim lbox As System.Windows.Forms.ComboBox
			lbox = cboOption(Index)
			
			'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & lbox.Tag)
			
			' The comparison is case-insensitive, so changing only the letter case is not written
			' to the model.
			If Not nVar.Value Like lbox.Text Then
				'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				nVar.Value = lbox.Text
			End If
			
			lbox = Nothing
			'UPGRADE_NOTE: Object nVar may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
			nVar = Nothing
			
			Cursor = System.Windows.Forms.Cursors.Default
			
		Catch 
			
			Call General.DisplayError("cboOption_SelectedIndexChanged")
			Cursor = System.Windows.Forms.Cursors.Default
			
		End Try
		
	End Sub
	
	Private Sub chkOption_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOption.CheckStateChanged
		' Ignores the state change raised when LoadValues sets the box.
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = chkOption.GetIndex(eventSender)
		
		'Change cursor to hourglass
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		Select Case Index
			Case 0
				If chkOption(0).CheckState = System.Windows.Forms.CheckState.Checked Then
					lblOption(1).Enabled = True
					cboOption(1).Enabled = True
					' The global flag is written only when it actually changes.
					If Not Flowsheet.Global.LiqHydroHead.Value Then Flowsheet.Global.LiqHydroHead.Value = True
				Else
					lblOption(1).Enabled = False
					cboOption(1).Enabled = False
					If Flowsheet.Global.LiqHydroHead.Value Then Flowsheet.Global.LiqHydroHead.Value = False
				End If
			Case Else		'no action
		End Select
		
		'Change cursor back to default
		Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
		Dim Index As Short = cmdMain.GetIndex(eventSender)
		Select Case Index
			Case 0 'Help
				Call OpenHelp()
		End Select
		
	End Sub
	
	Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = txtOption.GetIndex(eventSender)
		
		On Error GoTo ErrHandler
		
		'Change cursor to hourglass
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		Dim nVar As Object
		Dim tbox As System.Windows.Forms.TextBox
		
		'UPGRADE_WARNING: Couldn't resolve default property of object tbox. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		tbox = txtOption(Index)
		'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		nVar = Flowsheet.Resolve(ControlContext.GetPath & "." & tbox.Tag)
		
		Select Case KeyAscii
			
			' Escape restores the model value and discards the typed text.
			Case System.Windows.Forms.Keys.Escape
				'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				tbox.Text = nVar.Value
				KeyAscii = 0
				
			Case System.Windows.Forms.Keys.Enter 'Validate data entered in customized way!
				
				' Only the layer count is validated. Enter in any other indexed box is swallowed
				' without writing to the model.
				If Index = 0 Then
					If IsNumeric(tbox.Text) Then
						' CShort rounds to even, so "1.5" becomes 2 and is accepted, while "0.5"
						' becomes 0 and is rejected. Text above 32767 overflows and lands in
						' ErrHandler.
						If CShort(tbox.Text) >= 1 Then
							'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
							If nVar.Value <> CShort(tbox.Text) Then
								' The update timer stays off while the model, picture and table
								' change, and is turned back on after the redraw or an error.
								pbxBed.UpdateTimer.Enabled = False
								'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
								nVar.Value = CShort(tbox.Text)
								pbxBed.LNumLayers = CShort(tbox.Text)
								' The table is sized from the picture's layer count, so LNumLayers
								' must be set first.
								grdLayer.BuildTable((pbxBed.LNumLayers))
								pbxBed.Refresh()
								pbxBed.UpdateTimer.Enabled = True
							End If
						Else
							'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.TypeName. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
							MsgBox("You must have 1 or more layers in the bed", MsgBoxStyle.Exclamation, ControlContext.TypeName)
							'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
							tbox.Text = nVar.Value
						End If
					Else
						'UPGRADE_WARNING: Couldn't resolve default property of object ControlContext.TypeName. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						MsgBox("The value you have entered is not numeric", MsgBoxStyle.Exclamation, ControlContext.TypeName)
						'UPGRADE_WARNING: Couldn't resolve default property of object nVar.Value. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						tbox.Text = nVar.Value
					End If
				End If
				
				' Swallowing Enter matters because AcceptsReturn is set on this box.
				KeyAscii = 0
				
			Case Else
				'Do nothing
				
		End Select
		
		'UPGRADE_NOTE: Object nVar may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		nVar = Nothing
		'UPGRADE_NOTE: Object tbox may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		tbox = Nothing
		
		'Change cursor back to default
		Cursor = System.Windows.Forms.Cursors.Default
		
		GoTo EventExitSub
		
ErrHandler: 
		Call General.DisplayError("txtOption_KeyPress")
		'Change cursor back to default
		Cursor = System.Windows.Forms.Cursors.Default
		pbxBed.UpdateTimer.Enabled = True
		KeyAscii = 0
		
EventExitSub: 
		' KeyChar is rebuilt from KeyAscii on every path, including after an error. Zero means
		' Escape or Enter was consumed, so the box inserts nothing.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtOption_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Leave
		Dim Index As Short = txtOption.GetIndex(eventSender)
		' Leaving the box replays an Enter key, so tabbing or clicking away commits or rejects the
		' layer count the same way Enter does.
		Call txtOption_KeyPress(txtOption.Item(Index), New System.Windows.Forms.KeyPressEventArgs(Chr(System.Windows.Forms.Keys.Enter)))
	End Sub
	
	Private Sub Liq_Bed_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		
	End Sub
	
End Class
