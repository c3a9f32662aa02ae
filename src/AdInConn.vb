' Shows and edits flowsheet-wide global settings: a property-mode combo box, three check boxes
' tied to boolean values in Flowsheet.Global, and buttons for a specify form and help. On show,
' LoadValues copies the model values into the controls, EnableControls sets which controls are
' usable, UpdateStreams brings the unit types of the block's outgoing stream into line, and a
' global check runs. The shared bUpdate flag keeps the check-box handler from writing values back
' while they are being loaded. Option Compare Text makes every Like comparison here
' case-insensitive.
Option Compare Text
Option Explicit On

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(AdInConn), "AdInConn.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.AdInConn")> _
Public Class AdInConn

''' <summary>
''' Help file name that OpenHelp passes to General.CallHelp2 together with HelpID.
''' </summary>
Private Const strHelpFile As String = "adsref"

''' <summary>
''' True only while LoadValues is filling the check boxes; chkOpt_CheckStateChanged returns at once
''' while it is set.
''' </summary>
Private bUpdate As Boolean

''' <summary>
''' Help topic number that OpenHelp passes to the help call.
''' </summary>
Protected Overrides ReadOnly Property HelpID As Integer
    Get
        Return 527
    End Get
End Property

Protected Overrides Sub UserControl_Show()

    ' Clears the flag on every show, so the check boxes respond; LoadValues also clears it when it
    ' fails.
    bUpdate = False

    ' Without a context there is no block to read from or write to, so nothing is loaded.
    If ControlContext Is Nothing Then Exit Sub

    On Error GoTo ErrHandler

    ' Lets pending window messages be handled before the wait cursor is shown and the values are
    ' loaded.
    System.Windows.Forms.Application.DoEvents()
    Cursor = Cursors.WaitCursor

    ' LoadValues must run before EnableControls, because enabling reads the check states that
    ' LoadValues has just set.
    LoadValues()

    EnableControls()

    UpdateStreams()

    Call ADSIMChecks.BaseGlobalCheck(Flowsheet)

    Cursor = Cursors.Default
    Exit Sub

' Reports the error and resets the cursor, so the wait cursor is not left showing.
ErrHandler:

    Call General.DisplayError("UserControl_Show")
    Cursor = Cursors.Default

End Sub

''' <summary>
''' chkOpt(1) is usable only when chkOpt(0) is checked, and the Specify button only when chkOpt(2)
''' is checked.
''' </summary>
Private Sub EnableControls()

    chkOpt(1).Enabled = chkOpt(0).CheckState = CheckState.Checked
    cmdMain(0).Enabled = chkOpt(2).CheckState = CheckState.Checked

End Sub

Private Sub LoadValues()

    On Error GoTo ErrHandler

    bUpdate = True

    Call General.LoadValidValues(cboOpt(0), Flowsheet.Global.GlobalPropMode)

    ' Setting CheckState raises CheckStateChanged; because bUpdate was set above, the handler
    ' exits instead of writing the same value back.
    chkOpt(0).CheckState = IIf(Flowsheet.Global.GlobalPDriven.Value, CheckState.Checked, CheckState.Unchecked)
    chkOpt(1).CheckState = IIf(Flowsheet.Global.GlobalRFlow.Value, CheckState.Checked, CheckState.Unchecked)
    chkOpt(2).CheckState = IIf(Flowsheet.Global.IsSingleBed.Value, CheckState.Checked, CheckState.Unchecked)

    bUpdate = False

    Exit Sub

ErrHandler:

    Call General.DisplayError("LoadValues")
    bUpdate = False
    Exit Sub

End Sub

Private Sub UpdateStreams()

    On Error GoTo ErrHandler

    Dim Stream As Object
    Dim Path As String

    Path = ControlContext.GetPath
    ' Only gas-only or liquid-only blocks are processed; for any other block no stream is touched.
    If Not (ControlContext.IsGasOnly.Value Or ControlContext.IsLiqOnly.Value) Then
        Exit Sub
    End If

    ' Looks for the stream whose input port belongs to this block; Exit For stops at the first
    ' match, so at most one stream is updated.
    For Each Stream In Flowsheet.Streams
        If Stream.InputConnected Then
            If Stream.InputBlockPort.Parent.GetPath Like Path Then
                ' Writes only when the values differ; "abc" and "ABC" count as equal under text
                ' comparison, so no write happens.
                If Not (Stream.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                    Stream.Source_Unit_Type.Value = ControlContext.Model_Type.Value
                End If
                If Stream.OutputConnected Then
                    Err.Clear()
                    If Not (Stream.Destination_Unit_Type.Value Like Stream.OutputBlockPort.Parent.Model_Type.Value) Then
                        If Err.Number = 0 Then
                            Stream.Destination_Unit_Type.Value = Stream.OutputBlockPort.Parent.Model_Type.Value
                        End If
                    End If
                End If
                ' The block's model type for its phase follows the destination unit type just set
                ' on the stream, when the stream enters a block.
                If (ControlContext.IsGasOnly.Value) And Stream.OutputConnected Then
                    If Not (ControlContext.ADSIMModelTypeG.Value Like Stream.Destination_Unit_Type.Value) Then
                        ControlContext.ADSIMModelTypeG.Value = Stream.Destination_Unit_Type.Value
                    End If
                ElseIf (ControlContext.IsLiqOnly.Value) And Stream.OutputConnected Then
                    If Not (ControlContext.ADSIMModelTypeL.Value Like Stream.Destination_Unit_Type.Value) Then
                        ControlContext.ADSIMModelTypeL.Value = Stream.Destination_Unit_Type.Value
                    End If
                End If
                Exit For
            End If
        End If
    Next Stream

    Exit Sub

ErrHandler:

    Call General.DisplayError("UpdateStreams")
    Exit Sub
End Sub

Private Sub cboOpt_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cboOpt.SelectedIndexChanged

    Dim cboOpt As ComboBox = CType(eventSender, ComboBox)
    ' Events raised while IsInitializing is true are ignored, so no model value changes during
    ' setup.
    If IsInitializing Then Exit Sub
    Dim Index As Short = Me.cboOpt.GetIndex(cboOpt)

    On Error GoTo ErrHandler

    Cursor = Cursors.WaitCursor

    Select Case Index

        Case 0
            ' Assigns the property mode only when the selected text differs from the current
            ' value, ignoring case.
            If Not (Flowsheet.Global.GlobalPropMode.Value Like _
                        Me.cboOpt(Index).Text) Then
                Flowsheet.Global.GlobalPropMode.Value = Me.cboOpt(Index).Text
            End If

    End Select

    Cursor = Cursors.Default
    Exit Sub

ErrHandler:

    Call General.DisplayError("cboOpt_SelectedIndexChanged")
    Cursor = Cursors.Default

End Sub

Private Sub chkOpt_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles chkOpt.CheckStateChanged

    Dim chkOpt As CheckBox = CType(eventSender, CheckBox)
    If IsInitializing Then Exit Sub
    Dim Index As Short = Me.chkOpt.GetIndex(chkOpt)

    On Error GoTo ErrHandler

    If bUpdate Then Exit Sub

    Select Case Index

        Case 0
            ' Cases 0 and 2 call EnableControls again because those boxes govern chkOpt(1) and the
            ' Specify button; box 1 governs neither.
            Flowsheet.Global.GlobalPDriven.Value = IIf(Me.chkOpt(Index).CheckState = CheckState.Checked, True, False)
            EnableControls()
        Case 1
            Flowsheet.Global.GlobalRFlow.Value = IIf(Me.chkOpt(Index).CheckState = CheckState.Checked, True, False)
        Case 2
            Flowsheet.Global.IsSingleBed.Value = IIf(Me.chkOpt(Index).CheckState = CheckState.Checked, True, False)
            EnableControls()
    End Select

    Exit Sub

ErrHandler:

    Call General.DisplayError("chkOpt_CheckStateChanged")

End Sub

Private Sub cmdMain_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdMain.Click

    Dim cmdMain As Button = CType(eventSender, Button)
    Dim Index As Short = Me.cmdMain.GetIndex(cmdMain)

    On Error GoTo ErrHandler

    Cursor = Cursors.WaitCursor

    Select Case Index

        Case 0

            ' Opens the form at the block path plus ".Specify"; for example, path "B1" gives
            ' "B1.Specify".
            Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

        Case 1

            Call OpenHelp()

    End Select

    Cursor = Cursors.Default
    Exit Sub

ErrHandler:

    Call General.DisplayError("cmdMain_Click")
    Cursor = Cursors.Default

End Sub

Private Sub AdInConn_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize


End Sub

Public Overrides Sub OpenHelp()

    On Error GoTo ErrHandler

    ' Any error from the help call is reported through DisplayError rather than raised to the
    ' caller.
    Call General.CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)

    Exit Sub

ErrHandler:

    Call General.DisplayError("OpenHelp")

End Sub
End Class
