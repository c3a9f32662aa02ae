' Shows and edits flowsheet-wide settings (property mode, pressure-driven, reverse flow, single
' bed) for the block in ControlContext. It also brings unit-type fields into line between that
' block and the stream matched to it. On show, LoadValues copies Flowsheet.Global values into the
' combo and check boxes, and EnableControls sets which controls depend on others. UpdateStreams
' then syncs the stream types, and a global check runs. User edits go straight back to
' Flowsheet.Global. Each routine catches its own errors and reports them through DisplayError
' under its own name.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
<System.Runtime.InteropServices.ProgId("SYBEREN380.AdOutConn"), System.Drawing.ToolboxBitmap(GetType(AdOutConn), "AdOutConn.ToolboxBitmap")> Partial Public Class AdOutConn
	Inherits UserControlBase

    'local variable(s) to hold property value(s)

    Const strHelpFile As String = "adsref"

    ''' <summary>
    ''' True only while LoadValues is setting the check boxes, so chkOpt_CheckStateChanged skips
    ''' those changes instead of writing them back to Flowsheet.Global.
    ''' </summary>
    Private bUpdate As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' The combo and check-box handlers test IsInitializing and return at once, so states
        ' assigned inside InitializeComponent are not written to the flowsheet.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            ' Fixed topic number, passed with strHelpFile to CallHelp2 in OpenHelp.
            Return 527
        End Get
    End Property
    Protected Overrides Sub UserControl_Show()
        ' Cleared on every show, so user edits are never ignored; a failure in LoadValues also
        ' clears it.
        bUpdate = False

        ' With no block context there is nothing to load or sync, so the controls keep whatever
        ' they held.
        If ControlContext Is Nothing Then
            Exit Sub
        End If

        Try
            System.Windows.Forms.Application.DoEvents()
            Cursor = Cursors.WaitCursor  'Change mouse symbol
            ' LoadValues must run before EnableControls, because EnableControls reads the check
            ' states that LoadValues has just set.
            LoadValues()
            EnableControls()
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Cursor = Cursors.Default  'Return mouse symbol
        Catch
            ADSIMShared.General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default  'Return mouse symbol
            Exit Sub
        End Try

    End Sub

    Private Sub EnableControls()
        ' Box 1 is usable only while box 0 is checked, and cmdMain(0) only while box 2 is checked.
        chkOpt(1).Enabled = (chkOpt(0).CheckState = System.Windows.Forms.CheckState.Checked)
        cmdMain(0).Enabled = (chkOpt(2).CheckState = System.Windows.Forms.CheckState.Checked)
    End Sub
    Private Sub LoadValues()

        Try
            bUpdate = True
            ADSIMShared.General.LoadValidValues(cboOpt(0), Flowsheet.Global.GlobalPropMode)
            ' IIf returns Object, so CInt turns the chosen CheckState back into a value the
            ' property accepts under Option Strict Off.
            chkOpt(0).CheckState = CInt(IIf(Flowsheet.Global.GlobalPDriven.Value, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))
            chkOpt(1).CheckState = CInt(IIf(Flowsheet.Global.GlobalRFlow.Value, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))
            chkOpt(2).CheckState = CInt(IIf(Flowsheet.Global.IsSingleBed.Value, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked))
            bUpdate = False
        Catch

            ADSIMShared.General.DisplayError("LoadValues")
            bUpdate = False
            Exit Sub

        End Try

    End Sub
    Private Sub UpdateStreams()
        Dim str As String

        Try

            ' This path is used below as a Like pattern, so with Option Compare Text it matches
            ' without regard to case.
            str = ControlContext.GetPath

            ' Blocks that are neither gas-only nor liquid-only skip the sync, and their streams
            ' are not touched.
            If (ControlContext.IsGasOnly.Value Or ControlContext.IsLiqOnly.Value) Then

                With Flowsheet
                    Dim strm As Object

                    For Each strm In .Streams
                        If strm.OutputConnected Then
                            If strm.OutputBlockPort.Parent.GetPath Like str Then

                                'We have a stream connected to the vapour port
                                If Not strm.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    'If unit types are different then update stream
                                    strm.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If

                                'Copy prod conditions to feed conditions
                                If strm.InputConnected Then
                                    ' Clearing Err means an error number left by earlier code
                                    ' cannot stop the source type from being written below.
                                    Err.Clear()

                                    ' The stream's Source_Unit_Type is brought into line with the
                                    ' model type of the block on its input port.
                                    If Not strm.Source_Unit_Type.Value Like strm.InputBlockPort.Parent.Model_Type.Value Then
                                        If Err.Number = 0 Then
                                            strm.Source_Unit_Type.Value = strm.InputBlockPort.Parent.Model_Type.Value
                                        End If
                                    End If
                                End If

                                ' Gas-only is tested first, so a unit flagged as both only updates
                                ' ADSIMModelTypeG. A stream from no block leaves both alone.
                                If ControlContext.IsGasOnly.Value And strm.InputConnected Then
                                    ' Copies the source type just synced, so ADSIMModelTypeG ends
                                    ' up equal to the upstream block's model type.
                                    If Not ControlContext.ADSIMModelTypeG.Value Like strm.Source_Unit_Type.Value Then
                                        ControlContext.ADSIMModelTypeG.Value = strm.Source_Unit_Type.Value
                                    End If
                                ElseIf ControlContext.IsLiqOnly.Value And strm.InputConnected Then
                                    If Not ControlContext.ADSIMModelTypeL.Value Like strm.Source_Unit_Type.Value Then
                                        ControlContext.ADSIMModelTypeL.Value = strm.Source_Unit_Type.Value
                                    End If
                                End If
                                ' Only the first stream whose output port belongs to this block is
                                ' processed.
                                Exit For
                            End If
                        End If
                    Next
                End With

            End If

            Exit Sub
        Catch
            ADSIMShared.General.DisplayError("UpdateStreams")
            Exit Sub
        End Try
    End Sub
    Private Sub cboOpt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOpt.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If

        ' GetIndex maps the sender back to its position in the cboOpt control array.
        Dim Index As Short = cboOpt.GetIndex(eventSender)

        Try
            Cursor = Cursors.WaitCursor  'Change mouse symbol
            Select Case Index
                Case 0
                    ' The property is written only when the text differs, ignoring case, so
                    ' reselecting the same mode does not write it again.
                    If Not Flowsheet.Global.GlobalPropMode.Value Like cboOpt(Index).Text Then
                        Flowsheet.Global.GlobalPropMode.Value = cboOpt(Index).Text
                    End If
                Case Else
            End Select
            Cursor = Cursors.Default  'Return mouse symbol
        Catch
            ADSIMShared.General.DisplayError("cboOpt_SelectedIndexChanged")
            Cursor = Cursors.Default  'Return mouse symbol
            Exit Sub
        End Try
    End Sub
    Private Sub chkOpt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkOpt.CheckStateChanged
        If IsInitializing Then
            Exit Sub
        End If

        Dim Index As Short = chkOpt.GetIndex(eventSender)

        Try
            ' Skips the check-state changes that LoadValues makes while it fills the boxes.
            If bUpdate Then
                Exit Sub
            End If

            Select Case Index
                Case 0
                    ' For example, checking box 0 stores True in GlobalPDriven, and EnableControls
                    ' then enables box 1.
                    Flowsheet.Global.GlobalPDriven.Value = IIf(chkOpt(Index).CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                    EnableControls()

                Case 1
                    ' No other control depends on box 1, so EnableControls is not called here.
                    Flowsheet.Global.GlobalRFlow.Value = IIf(chkOpt(Index).CheckState = System.Windows.Forms.CheckState.Checked, True, False)

                Case 2
                    ' Box 2 decides whether cmdMain(0) is enabled, so EnableControls runs again.
                    Flowsheet.Global.IsSingleBed.Value = IIf(chkOpt(Index).CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                    EnableControls()

                Case Else
            End Select
        Catch
            ADSIMShared.General.DisplayError("chkOpt_CheckStateChanged")
            Exit Sub
        End Try
    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Cursor = Cursors.WaitCursor  'Change mouse symbol
            Select Case Index
                Case 0
                    'Adopt for ADSIM
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    ' Button 1 shows the help topic through the same routine the base class calls.
                    OpenHelp()
            End Select
            Cursor = Cursors.Default  'Return mouse symbol
        Catch
            ADSIMShared.General.DisplayError("cmdMain_Click")
            Cursor = Cursors.Default  'Return mouse symbol
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Left empty so that resizing does nothing.
    ''' </summary>
    Private Sub AdOutConn_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        'The size of this control is fixed, so disable resize event.
    End Sub

    Public Overrides Sub OpenHelp()
        Try
            ' Passes the block context, the help file name, topic 527 and the help window name to
            ' CallHelp2.
            ADSIMShared.General.CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)
            Exit Sub
        Catch
            ADSIMShared.General.DisplayError("OpenHelp")
            Exit Sub
        End Try
    End Sub
End Class
