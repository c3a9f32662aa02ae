' A user control that shows and edits the parameters of the flowsheet object at
' ControlContext.GetPath. On show it reads the SigFig preference, fills each text box, unit label
' and combo by resolving the context path joined to the control's Tag, then sets which controls
' are enabled. Edits go back to the flowsheet from the combo change handler and from Enter or
' leaving a text box, with a bounds check. A timer then refreshes the txtExternal boxes and
' reapplies the enable rules whenever the simulation status changes. Text comparison makes every
' Like test below case-insensitive, so "Manual" matches "manual".
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.Win32
Imports ADSIMShared
Imports VB = Microsoft.VisualBasic
<System.Drawing.ToolboxBitmap(GetType(pCont), "pCont.ToolboxBitmap"), System.Runtime.InteropServices.ProgId("SYBEREN380.pCont")> _
Partial Public Class pCont
	Inherits UserControlBase
	
    ''' <summary>
    ''' Number of significant figures passed to SigFigFormat. It is zero until UserControl_Show sets
    ''' it from the registry, or to 6 when the registry value is missing or below 1.
    ''' </summary>
    Dim lSigFig As Integer
	
	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
            Return 747
		End Get
	End Property
	
	Protected Overrides Sub UserControl_Show()
		' Without a context there is no path to resolve, so nothing is loaded and the timer never
		' starts.
		If ControlContext Is Nothing Then Exit Sub
		
		Try
			Dim version() As String
			Dim major As String
			Dim minor As String
			Dim regKey As RegistryKey
			Dim subKey As String
			
			' A version of "12.1" gives the key "...\12.1\Settings\Preferences\". Any exception
			' here goes to the handler, which shows the error, restores the cursor and leaves the
			' timer off.
			version = Split(Application.Version, ".")
			major = version(0)
			minor = version(1)
			
			subKey = "Software\AspenTech\AMSystem\" & major & "." & minor & "\Settings\Preferences\"
			regKey = Registry.CurrentUser.OpenSubKey(subKey, False)
			
			Dim value As Object
			
			If Not (regKey Is Nothing) Then
				value = regKey.GetValue("SigFig")
				If Not (value Is Nothing) Then lSigFig = Convert.ToInt32(value)
				regKey.Close()
			End If
			
			' This covers a missing key, a missing value, and a stored 0 or negative value.
			If (lSigFig < 1) Then lSigFig = 6
			
			Cursor = Cursors.WaitCursor
			' Loading must come before EnableControls, which reads the combo texts that LoadValues
			' writes. The timer starts last so its ticks see the loaded state.
			LoadValues()
			EnableControls()
			Cursor = Cursors.Default
			
			tmrMain.Enabled = True
		Catch ex As Exception
			General.DisplayError("UserControl_Show")
			Cursor = Cursors.Default
		End Try
	End Sub
	
	Private Sub EnableControls()
        ' Text that matches neither "manual" nor "auto" leaves every enabled state as it was.
        If cboOption(0).Text Like "manual" Then
            lblOption(1).Enabled = False
            cboOption(1).Enabled = False
		
            lblOption(3).Enabled = False
            txtOption(3).Enabled = False
            lblUOM(3).Enabled = False
		
            lblOption(4).Enabled = False
            txtOption(4).Enabled = False
            fraClip.Enabled = False
		
            lblOption(5).Enabled = False
            cboOption(5).Enabled = False
		
            lblOption(6).Enabled = False
            cboOption(6).Enabled = False
		
            lblOption(7).Enabled = False
            txtOption(7).Enabled = False
            lblUOM(7).Enabled = False
		
            lblOption(8).Enabled = False
            txtOption(8).Enabled = False
            lblUOM(8).Enabled = False
        ElseIf cboOption(0).Text Like "auto" Then
            lblOption(1).Enabled = True
            cboOption(1).Enabled = True
		
            lblOption(3).Enabled = True
            txtOption(3).Enabled = True
            lblUOM(3).Enabled = True
		
            lblOption(4).Enabled = True
            txtOption(4).Enabled = True
            fraClip.Enabled = True
		
            lblOption(5).Enabled = True
            cboOption(5).Enabled = True
		
            lblOption(6).Enabled = True
            cboOption(6).Enabled = True
		
            ' Boxes 7 and 8 are enabled when either combo 5 or 6 reads "yes". They are disabled
            ' only when both read "no", and any other mix leaves them unchanged.
            If cboOption(5).Text Like "yes" Or cboOption(6).Text Like "yes" Then
                lblOption(7).Enabled = True
                txtOption(7).Enabled = True
                lblUOM(7).Enabled = True
			
                lblOption(8).Enabled = True
                txtOption(8).Enabled = True
                lblUOM(8).Enabled = True
            ElseIf cboOption(5).Text Like "no" And cboOption(6).Text Like "no" Then 
                lblOption(7).Enabled = False
                txtOption(7).Enabled = False
                lblUOM(7).Enabled = False
			
                lblOption(8).Enabled = False
                txtOption(8).Enabled = False
                lblUOM(8).Enabled = False
            End If
        End If
	End Sub
	
	Private Sub LoadValues()
        Dim objOptPar As Object
        For Each txtBox As TextBox In txtOption
            ' Each control's Tag is a parameter name appended to the context path. For example,
            ' path "B1" and tag "X" resolve "B1.X", which is read in its own current units.
            objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & txtBox.Tag)
            txtBox.Text = General.SigFigFormat(lSigFig, objOptPar.Value(objOptPar.Units))
        Next txtBox

        For Each lblBox As Label In lblUOM
            objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & lblBox.Tag)
            lblBox.Text = objOptPar.Units
        Next lblBox

        For Each cmbo As ComboBox In cboOption
            objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & cmbo.Tag)
            ' Combo 0 shows a numeric flag: a value above 0.5 displays Auto and anything else
            ' displays Manual, so 1 gives Auto and 0 gives Manual. Every other combo is filled
            ' through LoadValidValues.
            If Not cboOption.GetIndex(cmbo) = 0 Then
                General.LoadValidValues(cmbo, objOptPar)
            ElseIf objOptPar.Value > 0.5 Then
                cmbo.Text = "Auto"
            Else
                cmbo.Text = "Manual"
            End If
        Next cmbo

        objOptPar = Nothing
	End Sub
	
	''' <summary>
	''' Both size properties report the inner frame's size, not the size of the control itself.
	''' </summary>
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
	
	Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
		' This guard stops selection changes raised during setup from writing back to the
		' flowsheet.
		If IsInitializing Then Exit Sub
		
		Dim Index As Short = cboOption.GetIndex(eventSender)
		
		Dim objOptPar As Object
		
		objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOption(Index).Tag)
		
		Select Case Index
			Case 0
				If cboOption(Index).Text Like "manual" Then
					' Writing 0 or 1 stays consistent with the 0.5 threshold that LoadValues uses
					' when reading.
					objOptPar.Value = 0
				ElseIf cboOption(Index).Text Like "auto" Then 
					objOptPar.Value = 1
				End If
				
				EnableControls()
			Case Else
				' The value is written only when it differs, ignoring case, from the selected
				' text, which avoids redundant sets.
				If Not objOptPar.Value Like cboOption(Index).Text Then objOptPar.Value = cboOption(Index).Text
				EnableControls()
		End Select
		
		objOptPar = Nothing
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		OpenHelp()
	End Sub
	
	Private Sub cmdResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResults.Click
		Cursor = Cursors.WaitCursor
		
		' Opens the form view registered at the context path plus ".Results".
		ControlContext.Application.Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
		
		Cursor = Cursors.Default
	End Sub
	
	Private Sub tmrMain_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrMain.Tick
        ' The value persists across ticks and starts as Nothing, which compares as an empty
        ' string. The first tick with a non-empty status therefore applies the enable rules.
        Static sLastStatus As String
        Dim objUOMPath As Object
        Dim objTempVar As Object
        Dim Value As Double

        ' A failed resolve or conversion moves on to the next statement instead of stopping the
        ' tick.
        On Error Resume Next

        For Each txtBox As TextBox In txtExternal
            Value = 0
            objUOMPath = Nothing
            ' An external box's Tag holds "name|lastShownValue". With tag "X|2.5" and a current
            ' value of 2.5 nothing changes. At 3, the text is reformatted and the tag becomes
            ' "X|3". A tag with no bar compares against 0.
            objTempVar = Split(txtBox.Tag, "|")
            objUOMPath = Flowsheet.Resolve(ControlContext.GetPath & "." & objTempVar(0))
            If UBound(objTempVar) = 1 Then Value = objTempVar(1)

            If objUOMPath.Value(objUOMPath.Units) <> Value Then
                Value = objUOMPath.Value(objUOMPath.Units)
                txtBox.Text = General.SigFigFormat(lSigFig, Value)
                txtBox.Tag = objTempVar(0) & "|" & CStr(Value)
            End If
        Next txtBox

        objUOMPath = Nothing

        'enable and disable buttons
        If Not Simulation.Status Like sLastStatus Then
            sLastStatus = Simulation.Status
            ' Option 1 is enabled only when the simulation is neither running nor stepping and
            ' combo 0 reads auto, and options 5 and 6 follow it. Boxes 7 and 8 are not recomputed
            ' here.
            lblOption(1).Enabled = Not Simulation.Status Like "running" And Not Simulation.Status Like "stepping" And cboOption(0).Text Like "auto"
            cboOption(1).Enabled = lblOption(1).Enabled
            lblOption(5).Enabled = lblOption(1).Enabled And cboOption(0).Text Like "auto"
            cboOption(5).Enabled = lblOption(5).Enabled
            lblOption(6).Enabled = lblOption(5).Enabled
            cboOption(6).Enabled = lblOption(5).Enabled
        End If
	End Sub
	
	Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
		' Setting KeyAscii to 0 marks the key as consumed, and the last lines then set Handled.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtOption.GetIndex(eventSender)

		Dim uomLo As Double
		Dim uomHi As Double
		Dim uom As String
		Dim objOptPar As Object
		
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Escape 'Esc Key
                objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & txtOption(Index).Tag)
                ' Escape restores the stored value as raw text, without SigFigFormat rounding.
                txtOption(Index).Text = objOptPar.Value(objOptPar.Units)
				objOptPar = Nothing
				KeyAscii = 0
				
			Case System.Windows.Forms.Keys.Enter 'Enter Key
                objOptPar = Flowsheet.Resolve(ControlContext.GetPath & "." & txtOption(Index).Tag)
                If IsNumeric(txtOption(Index).Text) Then
                    uom = objOptPar.Units
                    uomLo = objOptPar.Lower(uom)
                    uomHi = objOptPar.Upper(uom)
				
                    ' With Option Strict Off the text converts to a number for these inclusive
                    ' checks, using bounds in the parameter's current units. With bounds 0 to 100,
                    ' an entry of 150 shows the message and reverts.
                    If txtOption(Index).Text >= uomLo And txtOption(Index).Text <= uomHi Then
                        ' The parameter is written only when the entered number differs from the
                        ' stored one.
                        If Not CDbl(objOptPar.Value(uom)) = CDbl(txtOption(Index).Text) Then objOptPar.Value(uom) = CDbl(txtOption(Index).Text)
                    Else
                        MsgBox("The " & txtOption(Index).Tag & " you have entered is" & vbCrLf & "not within the bounds of:" & vbCrLf & "Lower = " & CStr(uomLo) & uom & " to" & vbCrLf & "Upper = " & CStr(uomHi) & uom, VB.MsgBoxStyle.Exclamation, "Configure Controller")
                        txtOption(Index).Text = objOptPar.Value(objOptPar.Units)
                    End If
                Else
                    MsgBox("The " & txtOption(Index).Tag & " you have entered is not numeric", VB.MsgBoxStyle.Exclamation, "Configure Controller")
                    txtOption(Index).Text = objOptPar.Value(objOptPar.Units)
                End If
				objOptPar = Nothing
				KeyAscii = 0
		End Select
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

    Private Sub txtOption_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Leave
        Dim Index As Short = txtOption.GetIndex(eventSender)

        ' Leaving an edited box runs the Enter path, so every edit is committed, or reverted with a
        ' message, even without pressing Enter. An unedited box keeps the value behind its rounded text.
        If txtOption(Index).Modified Then txtOption_KeyPress(txtOption(Index), New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    Private Sub pCont_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
End Class
