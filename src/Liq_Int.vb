' Provides the form for a liquid unit block. When shown, it copies the block's Model_Type into the
' source and destination unit-type fields of its attached liquid material connection streams, then
' runs the base global check. A button array opens the cycle organizer, this block's Specify and
' Results forms, or help; a cycle organizer block is created first if the flowsheet has none.
' Option Compare Text makes every Like match in this class case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Liq_Int), "Liq_Int.ToolboxBitmap")>
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Int")>
Partial Public Class Liq_Int
	Inherits SYBEREN.UserControlBase
    Protected Overrides ReadOnly Property HelpID As Integer
        Get
            Return 642
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
		
		On Error GoTo ErrorHandler
		
		' Without a control context there is no block to sync, so showing does nothing.
		If ControlContext Is Nothing Then
			Exit Sub
		End If
		
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		
        ' Streams are synced before the global check so it sees current unit types; an error
        ' raised inside UpdateStreams reaches this handler, which restores the cursor.
        UpdateStreams()
		Call BaseGlobalCheck(Flowsheet)
		Cursor = System.Windows.Forms.Cursors.Default
		
		Exit Sub
		
ErrorHandler: 
		DisplayError("UserControl_Show")
		Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub OpenCycOrg()
		
		On Error GoTo ErrorHandler
		
        Dim block As Object
		
		Dim CycleFound As Boolean
		Dim Cyc_Org_Name As String
		
		CycleFound = False
		Cyc_Org_Name = ""
		
		' The first Cycle_Organizer block found is reused, so one is added only when none exists.
		For	Each block In Flowsheet.Blocks
			If block.TypeName Like "Cycle_Organizer" Then
				Cyc_Org_Name = block.GetPath
				CycleFound = True
				Exit For
			End If
		Next block
		
		If Not CycleFound Then
			
			Cyc_Org_Name = "Cycle_Organizer"
			' Underscores are appended until the name is accepted, e.g. Cycle_Organizer, then
			' Cycle_Organizer_, then Cycle_Organizer__.
			Do While Not CBool(Flowsheet.IsValidBlockName(Cyc_Org_Name))
				Cyc_Org_Name = Cyc_Org_Name & "_"
                System.Windows.Forms.Application.DoEvents()
            Loop
			Flowsheet.AddBlock("Cycle_Organizer", Cyc_Org_Name)
			
		End If
		
		Simulation.LaunchFormView(Cyc_Org_Name & ".Define")
		
		Exit Sub
		
ErrorHandler: 
		DisplayError("OpenCycOrg")
		
	End Sub
	
Private Sub UpdateStreams()

Dim obj As Object
Dim ControlName As String
Dim GotSource As Boolean
Dim GotDestination As Boolean
'get name
'for each stream
ControlName = ControlContext.GetPath

GotSource = False
GotDestination = False

' Only the first matching stream on each side is updated, and the loop stops once both sides are
' found; the control's path is used as the Like pattern.
For Each obj In ControlContext.Application.Simulation.Flowsheet.Streams
	If obj.TypeName Like "liq_Material_Connection" Then
		If obj.InputConnected And Not GotSource Then
			If obj.InputBlockPort.Parent.GetPath Like ControlName Then
				' Writes only when the value differs, leaving an already matching stream
				' untouched.
				If Not obj.Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
					obj.Source_Unit_Type.Value = ControlContext.Model_Type.Value
				End If
				GotSource = True
			End If
		End If
		
		If obj.OutputConnected And Not GotDestination Then
			If obj.OutputBlockPort.Parent.GetPath Like ControlName Then
				If Not obj.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
					obj.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
				End If
				GotDestination = True
			End If
		End If
		If GotSource And GotDestination Then
			Exit For
		End If
		
	End If
Next obj

End Sub
	Public ReadOnly Property FormHeight As Integer
        Get
            Return fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth As Integer
        Get
            Return fraMain.Width
        End Get
    End Property

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        On Error GoTo ErrorHandler
		
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' Index values outside 0 to 3 do nothing but reset the cursor.
		Select Case Index
			Case 0
				Call OpenCycOrg()
			Case 1
				Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
			Case 2
				Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
			Case 3
				Call OpenHelp()
		End Select
		
		Cursor = System.Windows.Forms.Cursors.Default
		
		Exit Sub
		
ErrorHandler: 
		DisplayError("cmdMain_Click")
		Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub

    Private Sub Liq_Int_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
