' Backs a settings panel for a layered unit model with dispersion, kinetic, isotherm and
' energy-balance options. When the panel is shown, it copies each bound flowsheet property into
' its text boxes and combo boxes. It then enables the combos whose meaning depends on others and
' sets node temperature specs to match the energy-balance choices. Each control's Tag is a path
' appended to ControlContext.GetPath, so edits in a combo or a text box are written straight back
' to that property, and changing the node count in box 1 can either reset all nodes from node 1 or
' spline-interpolate every profile onto the new grid. Option Compare Text makes every Like and
' Select Case string test in the file ignore case, so "isothermal" matches "Isothermal".
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMChecks
Imports ADSIMShared.General
Imports System.Collections.Generic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

<System.Drawing.ToolboxBitmap(GetType(Liq_Layer), "Liq_Layer.ToolboxBitmap")>
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Layer")>
Partial Public Class Liq_Layer
    Inherits UserControlBase

    ''' <summary>
    ''' Help file name handed to CallHelp2 by OpenHelp.
    ''' </summary>
    Private Const strHelpFile As String = "adsref"

    ''' <summary>
    ''' Help ID set by the most recent tab change or control focus event; it stays 0 until one of
    ''' those handlers runs, and HelpID treats 0 as unset.
    ''' </summary>
    Dim lLastID As Integer

    ''' <summary>
    ''' Ten-character fixed-length string, so the value passed to OpenSpec and SaveSpec is "liq"
    ''' padded with spaces to length 10.
    ''' </summary>
    Private strPhase As New VB6.FixedLengthString(10, "liq")

    ''' <summary>
    ''' Returns lLastID when it is nonzero; otherwise maps the selected tab to the same IDs that
    ''' stbOption_SelectedIndexChanged assigns. A tab index outside 0 to 5 leaves the result at 0.
    ''' </summary>
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            ' Under Option Strict Off, comparing an Integer with Nothing compares it against 0, so
            ' this branch is taken for any nonzero ID.
            If lLastID <> Nothing Then
                HelpID = lLastID
            Else
                Select Case stbOption.SelectedIndex
                    Case 0 : HelpID = 247
                    Case 1 : HelpID = 250
                    Case 2 : HelpID = 267
                    Case 3 : HelpID = 279
                    Case 4 : HelpID = 291
                    Case 5 : HelpID = 322
                End Select
            End If
        End Get
    End Property

    ''' <summary>
    ''' Runs when the panel is shown and does nothing until ControlContext has been set.
    ''' </summary>
    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then Exit Sub

        Try
            ' Selecting tab 0 can raise stbOption_SelectedIndexChanged, which sets lLastID;
            ' DoEvents lets the tab switch paint before the slower loading below.
            stbOption.SelectedIndex = 0
            System.Windows.Forms.Application.DoEvents()
            'Set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            ' Order matters: EnableControls and InitialTemperature both read combo text, so the
            ' combos must be filled from the flowsheet first.
            LoadValues()
            EnableControls()

            InitialTemperature()

            'Set cursor to default
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("UserControl_Show")
            'Set cursor to default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets the Spec of Tl, Ts and Tw on nodes 1 to Nodes-1 so they agree with the energy-balance
    ''' choice in combo 10 and the option in combo 15; a node that already holds the wanted spec is
    ''' not rewritten. Runs on show and whenever combo 10 or 15 changes value.
    ''' </summary>
    Private Sub InitialTemperature()
        'Call specify when ever pertinent settings are changed
        'The following settings influence initials:
        '   Isothermal, adiabatic, rigorous
        '   Temperature specifications (free, initial, ic)
        'Need to specify all nodal degrees of freedom

        Try
            Dim i As Short
            Dim tCheck1 As Boolean
            Dim tCheck2 As Boolean
            Dim tCheck3 As Boolean
            Dim tCheck4 As Boolean

            ' Variables are refreshed, then incremental updates are suspended while the loop
            ' changes specs; both the normal path and the Catch re-enable them, so a failure part
            ' way through does not leave updates switched off.
            Call Flowsheet.UpdateVariables()
            Call Flowsheet.DisableIncrementalUpdate()

            'NODE SPECIFICATIONS
            With ControlContext
                tCheck1 = cboOption(10).Text Like "isothermal"
                tCheck2 = tCheck1
                ' By De Morgan, tCheck4 is True when combo 10 is isothermal or combo 15 is not
                ' rigorous; tCheck3 is True only for a non-isothermal balance with combo 15
                ' adiabatic.
                tCheck4 = Not (Not cboOption(10).Text Like "isothermal" And cboOption(15).Text Like "rigorous")
                tCheck3 = (Not cboOption(10).Text Like "isothermal" And cboOption(15).Text Like "adiabatic")

                ' The last node is not visited: with Nodes = 10 the loop covers nodes 1 to 9. Tl
                ' and Ts both become Free when combo 10 is isothermal and Initial otherwise,
                ' because tCheck2 copies tCheck1.
                For i = 1 To CInt(.Nodes.Value) - 1
                    If tCheck1 Then
                        'Set to free
                        If Not .Tl(i).Spec Like "free" Then
                            .Tl(i).Spec = "Free"
                        End If
                    Else
                        'Set to initial
                        If Not .Tl(i).Spec Like "initial" Then
                            .Tl(i).Spec = "Initial"
                        End If
                    End If

                    If tCheck2 Then
                        'Set to free
                        If Not .Ts(i).Spec Like "free" Then
                            .Ts(i).Spec = "Free"
                        End If
                    Else
                        'Set to initial
                        If Not .Ts(i).Spec Like "initial" Then
                            .Ts(i).Spec = "Initial"
                        End If
                    End If

                    ' Tw cases: a non-isothermal balance with combo 15 rigorous makes tCheck4
                    ' False, so Tw becomes Initial; non-isothermal with adiabatic sets tCheck3 and
                    ' leaves Tw untouched; any other non-isothermal choice makes Tw Free; an
                    ' isothermal balance leaves Tw untouched.
                    If Not tCheck1 And tCheck4 And Not tCheck3 Then
                        'Set to free
                        If Not .Tw(i).Spec Like "free" Then
                            .Tw(i).Spec = "Free"
                        End If
                    Else
                        If Not tCheck3 And Not tCheck1 Then
                            'Set to initial
                            If Not .Tw(i).Spec Like "initial" Then
                                .Tw(i).Spec = "Initial"
                            End If
                        End If
                    End If
                Next i
            End With

            Call Flowsheet.EnableIncrementalUpdate()
        Catch
            ADSIMShared.General.DisplayError("InitialTemperature")
            Call Flowsheet.EnableIncrementalUpdate()
        End Try

    End Sub


    ''' <summary>
    ''' Fills every text box with the value of the property named by its Tag, and passes each combo
    ''' with its resolved property to LoadValidValues. The first failure stops the remaining
    ''' controls from loading and is reported through DisplayError.
    ''' </summary>
    Private Sub LoadValues()
        'Load all current values

        '2002.08.09.OK

        Try

            Dim objResolved As Object
            Dim objText As TextBox
            Dim objCombo As ComboBox

            For Each objText In txtOption
                objResolved = Flowsheet.Resolve(ControlContext.GetPath & "." & objText.Tag)
                ' The late-bound Value is assigned to Text directly, which Option Strict Off
                ' allows without an explicit conversion.
                objText.Text = objResolved.Value
            Next objText
            For Each objCombo In cboOption
                objResolved = Flowsheet.Resolve(ControlContext.GetPath & "." & objCombo.Tag)
                LoadValidValues(objCombo, objResolved)
            Next objCombo

            objResolved = Nothing

        Catch
            DisplayError("LoadValues")
        End Try

    End Sub

    ''' <summary>
    ''' Enables each dependent combo from the text of the combo it depends on and keeps its label's
    ''' Enabled in step. Patterns such as "*lumped*" match that word anywhere in the text, in any
    ''' case.
    ''' </summary>
    Private Sub EnableControls()

        Try
            'Velocity assumption
            cboOption(5).Enabled = Not cboOption(4).Text Like "constant"
            lblOption(5).Enabled = cboOption(5).Enabled

            'Knew or lumped concentration in film
            cboOption(8).Enabled = (cboOption(7).Text Like "*lumped*" Or cboOption(7).Text Like "*pore*")
            lblOption(8).Enabled = cboOption(8).Enabled

            'Dependent variables
            cboOption(11).Enabled = Not cboOption(10).Text Like "isothermal"
            lblOption(11).Enabled = cboOption(11).Enabled

            ' Combos 12, 13 and 15 copy combo 11's state, so all four turn off together when combo
            ' 10 is isothermal; combo 14 instead needs combo 10 to contain fluid.
            cboOption(12).Enabled = cboOption(11).Enabled
            lblOption(12).Enabled = cboOption(12).Enabled

            cboOption(13).Enabled = cboOption(11).Enabled
            lblOption(13).Enabled = cboOption(13).Enabled

            cboOption(14).Enabled = cboOption(10).Text Like "*fluid*"
            lblOption(14).Enabled = cboOption(14).Enabled

            cboOption(15).Enabled = cboOption(11).Enabled
            lblOption(15).Enabled = cboOption(15).Enabled
        Catch
            DisplayError("EnableControls")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds lstProc with the names of the user procedures that the current options require. It
    ''' runs only when tab 5 is selected, so the list reflects the combo text at that moment.
    ''' </summary>
    Private Sub UpdateProcList()
        'Update the list of procedures that can be specified

        Try
            Dim bFortran As Boolean

            ' The property procedures below are listed only when the global physical-properties
            ' option starts with User; bFortran also gates Kl at the end.
            If Flowsheet.[Global].Physical_Properties.Value Like "User*" Then bFortran = True

            With lstProc
                .Items.Clear()

                'Physical properties
                If bFortran Then
                    .Items.Add("pUser_l_Enthalpy_Mol")
                    .Items.Add("pUser_l_Density_Mass")
                    .Items.Add("pUser_l_Avg_Mole_Weight")
                    .Items.Add("pUser_l_Mole_Weights")
                    .Items.Add("pUser_l_Viscosity")
                    If Not cboOption(10).Text Like "isothermal" Then
                        .Items.Add("pUser_l_Heat_Capacity_Mol")
                    End If
                End If

                'Bed dispersion model
                If cboOption(2).Text Like "*procedure*" Then
                    ' The pattern here needs procedure anywhere in the text, while the kinetic,
                    ' MTC, KmacKmic, DH, HTC and Kl tests need the text to end with procedure.
                    .Items.Add("pUser_l_Dispersion")
                End If

                'Kinetic model
                If cboOption(7).Text Like "*procedure" Then .Items.Add("pUser_l_Kinetic")

                'MTC
                If Not (cboOption(7).Text Like "user*" Or cboOption(7).Text Like "*pore*") And cboOption(8).Text Like "*procedure" Then
                    ' MTC and KmacKmic exclude each other: MTC needs combo 7 not to contain pore
                    ' and not to start with user, while KmacKmic needs pore.
                    .Items.Add("pUser_l_MTC")
                End If
                If cboOption(7).Text Like "*pore*" And cboOption(8).Text Like "*procedure" Then
                    .Items.Add("pUser_l_KmacKmic")
                End If

                'Isotherm
                If cboOption(9).Text Like "*procedure*" Then
                    ' Isotherm_C is listed for a solid combo 6 or any I.A.S. isotherm, otherwise
                    ' Isotherm_W when combo 6 is fluid; an I.A.S. choice also adds Gibbs.
                    If cboOption(6).Text Like "solid" Or cboOption(9).Text Like "*I.A.S." Then
                        .Items.Add("pUser_l_Isotherm_C")
                    ElseIf cboOption(6).Text Like "fluid" Then
                        .Items.Add("pUser_l_Isotherm_W")
                    End If
                    If cboOption(9).Text Like "*I.A.S." Then
                        .Items.Add("pUser_l_Gibbs")
                    End If
                End If

                'Heats of adsorption
                If Not cboOption(10).Text Like "isothermal" And cboOption(12).Text Like "*procedure" Then
                    .Items.Add("pUser_l_DH")
                End If

                'Heattransfer coefficient
                If Not cboOption(10).Text Like "isothermal" And Not (cboOption(13).Text Like "constant" Or (Not cboOption(10).Text Like "*fluid*") And Not cboOption(13).Text Like "constant") And cboOption(13).Text Like "*procedure" Then
                    ' The condition reduces: if combo 13 ends with procedure it cannot match
                    ' constant, so the middle term is True only when combo 10 contains fluid. HTC
                    ' is therefore listed for a non-isothermal combo 10 containing fluid with
                    ' combo 13 ending in procedure.
                    .Items.Add("pUser_l_HTC")
                End If

                'Thermal conductivity
                If cboOption(10).Text Like "*fluid*" And cboOption(14).Text Like "*procedure" And bFortran Then
                    ' Kl needs combo 10 to contain fluid, combo 14 to end with procedure and the
                    ' User physical-properties option.
                    .Items.Add("pUser_l_Kl")
                End If
            End With

        Catch
            DisplayError("UpdateProcList")
        End Try

    End Sub

    'UPGRADE_WARNING: Event cboOption.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Ignored while IsInitializing is set, so selection changes during setup do not write to
        ' the flowsheet.
        If IsInitializing Then Exit Sub
        Dim index As Short = cboOption.GetIndex(eventSender)

        Try
            'Set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            Dim objProp As Object
            Dim objCombo As ComboBox

            objCombo = cboOption(index)
            ' The combo's Tag gives the path of its property under ControlContext.
            objProp = Flowsheet.Resolve(ControlContext.GetPath & "." & objCombo.Tag)
            ' The property is written only when it differs from the combo text, with case ignored.
            ' Reselecting the stored value does nothing, so EnableControls and InitialTemperature
            ' run only on a real change.
            If Not objProp.Value Like objCombo.Text Then
                objProp.Value = objCombo.Text
                EnableControls()
                ' Temperature specs depend on the energy balance and the wall model, so a change
                ' to combo 10 or 15 reapplies them.
                If index = 10 Or index = 15 Then
                    Call InitialTemperature()
                End If
            End If

            objProp = Nothing
            objCombo = Nothing

            'Reset cursor to default
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("cboOption_SelectedIndexChanged")
            'Reset cursor to default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    'UPGRADE_NOTE: Event parameter eventSender was changed to sender. 
    Private Sub cmb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
              Handles _cboOption_0.GotFocus, _
                     _cboOption_2.GotFocus, _
                     _cboOption_3.GotFocus, _
                     _cboOption_4.GotFocus, _
                     _cboOption_5.GotFocus, _
                     _cboOption_6.GotFocus, _
                     _cboOption_7.GotFocus, _
                     _cboOption_8.GotFocus, _
                     _cboOption_9.GotFocus, _
                     _cboOption_10.GotFocus, _
                     _cboOption_11.GotFocus, _
                     _cboOption_12.GotFocus, _
                     _cboOption_13.GotFocus, _
                     _cboOption_14.GotFocus, _
                     _cboOption_15.GotFocus

        'UPGRADE_WARNING: Couldn't resolve default property of object sender.Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Select Case sender.Name

            ' Each focused combo records its own help ID for HelpID. Combo 1 is not in the Handles
            ' list, so focusing it keeps whatever ID was set last.
            Case "_cboOption_0"
                lLastID = 248
            Case "_cboOption_2"
                lLastID = 251
            Case "_cboOption_3"
                lLastID = 257
            Case "_cboOption_4"
                lLastID = 261
            Case "_cboOption_5"
                lLastID = 264

            Case "_cboOption_6"
                lLastID = 268
            Case "_cboOption_7"
                lLastID = 269
            Case "_cboOption_8"
                lLastID = 275

            Case "_cboOption_9"
                lLastID = 282

            Case "_cboOption_10"
                lLastID = 292
            Case "_cboOption_11"
                lLastID = 298
            Case "_cboOption_12"
                lLastID = 299
            Case "_cboOption_13"
                lLastID = 304
            Case "_cboOption_14"
                lLastID = 309
            Case "_cboOption_15"
                lLastID = 314
        End Select

    End Sub

    ''' <summary>
    ''' Height of the main frame, exposed read-only; FormWidth does the same for the width.
    ''' </summary>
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

    'UPGRADE_WARNING: Event cmdButtons.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdButtons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdButtons.Click
        ' The buttons form a control array; the index selects the action, and the cursor is
        ' restored on both the normal and the error path.
        Dim index As Short = cmdButtons.GetIndex(eventSender)

        Try
            'Set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            Select Case index
                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 2
                    ' Picks the initials form: combo 6 Fluid with combo 7 not containing micro
                    ' uses the CWCCR forms, otherwise the CWCR forms, and a non-isothermal combo
                    ' 10 selects the name ending in T.
                    If cboOption(6).Text Like "Fluid" And Not cboOption(7).Text Like "*micro*" Then
                        If cboOption(10).Text Like "isothermal" Then
                            Simulation.LaunchFormView(ControlContext.GetPath & ".Initials_CWCCR")
                        Else
                            Simulation.LaunchFormView(ControlContext.GetPath & ".Initials_CWCCRT")
                        End If
                    Else
                        If cboOption(10).Text Like "isothermal" Then
                            Simulation.LaunchFormView(ControlContext.GetPath & ".Initials_CWCR")
                        Else
                            Simulation.LaunchFormView(ControlContext.GetPath & ".Initials_CWCRT")
                        End If
                    End If
                Case 3
                    ' DefaultButton2 preselects No. Initialize_Unit runs only on Yes and, as the
                    ' prompt states, sets all nodes to the first node's values.
                    If MsgBox("This action will set all nodes" & vbCrLf & "to equal the first node values." & vbCrLf & vbCrLf & "Do you wish to continue?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Initialize Layer") = MsgBoxResult.Yes Then
                        'NOT UNDOABLE
                        ControlContext.Initialize_Unit()
                    End If
                Case 4
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                ' Case order does not matter in this Select: 7 opens help, 5 loads a spec through
                ' the open dialog and 6 saves one through the save dialog.
                Case 7
                    Me.OpenHelp()
                Case 5
                    ' Only a successful OpenSpec reloads the controls and recomputes enabled
                    ' states, because the flowsheet values may have changed.
                    If OpenSpec(strPhase.Value, Me.cdgMainOpen, ControlContext) Then
                        Call LoadValues()
                        Call EnableControls()
                    End If
                Case 6
                    Call SaveSpec(strPhase.Value, Me.cdgMainSave, ControlContext)
            End Select

            'Reset cursor to default
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("cmbButtons_Click")
            'Reset cursor to default
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    'UPGRADE_WARNING: Event stbOption.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub stbOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles stbOption.SelectedIndexChanged
        Static iLastTab As Short = stbOption.SelectedIndex

        With stbOption
            ' Each tab sets its help ID. Tab 5 also rebuilds the procedure list, because the colon
            ' places the Call on the next line inside Case 5.
            Select Case .SelectedIndex
                Case 0 : lLastID = 247
                Case 1 : lLastID = 250
                Case 2 : lLastID = 267
                Case 3 : lLastID = 279
                Case 4 : lLastID = 291
                Case 5 : lLastID = 322
                    Call UpdateProcList()
            End Select
        End With

        iLastTab = stbOption.SelectedIndex

    End Sub

    'UPGRADE_WARNING: Event txtOption.Enter may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    'UPGRADE_WARNING: Event txtOption.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub txtOption_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Enter
        ' Every text box records the same help ID on entry, whatever its index.
        Dim index As Short = txtOption.GetIndex(eventSender)
        lLastID = 249
    End Sub
    ''' <summary>
    ''' Handles Escape and Enter in the text boxes, and all other keys pass through unchanged.
    ''' Escape restores the stored value. Enter accepts only an integer at or above a minimum and
    ''' writes it; for box 1, the node count, a dialog first offers to reset all nodes from node 1,
    ''' interpolate every profile onto the new count, or cancel.
    ''' </summary>
    Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
        ' Keyascii is a working copy of the key code; it is written back to KeyChar at the end,
        ' after a handled key has set it to 0.
        Dim Keyascii As Short = Asc(eventArgs.KeyChar)
        Dim index As Short = txtOption.GetIndex(eventSender)
        ' Static across calls: set while the node dialog is open, so a nested Enter for box 1
        ' returns at once instead of opening a second dialog. It is cleared after the dialog path
        ' and in the Catch.
        Static bFlag As Boolean
        Dim objProp As Object
        Dim compound As Object
        Dim nNewNum As Integer
        Dim nOldNum As Integer
        Dim i As Integer
        Dim nComps As Integer
        Dim j As Integer
        Dim k As Integer
        Dim bIsothermal As Boolean
        Dim bWforNonAdiabatic As Boolean
        Dim bFluidFilm As Boolean
        Dim iButton As Short
        Dim mActiveNodeHandle As frmNodeHandle

        'Integration vars
        Dim dSrcTempLiq(,) As Double
        ' Profile arrays hold the value in column 2 index 1 and the derivative in index 2, per
        ' node and, for the three-dimensional ones, per component; row 0 is never used.
        Dim dSrcPartConc(,,) As Double
        Dim dSrcW(,,) As Double
        Dim dSrcCs(,,) As Double
        Dim dSrcTempSol(,) As Double
        Dim dSrcTempWall(,) As Double

        Dim dSrcPoints(,) As Double
        Dim dDstPoints(,) As Double

        Dim dDstPartConc(,,) As Double
        Dim dDstTempLiq(,) As Double
        Dim dDstW(,,) As Double
        Dim dDstTempSol(,) As Double
        Dim dDstCs(,,) As Double
        Dim dDstTempWall(,) As Double

        Try
            'Set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            ' The text box's Tag names its property under ControlContext, and Escape, Enter and
            ' the refusal paths all read from or write to this property.
            objProp = Flowsheet.Resolve(ControlContext.GetPath & "." & txtOption(index).Tag)

            Select Case Keyascii

                Case System.Windows.Forms.Keys.Escape 'Esc
                    'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    txtOption(index).Text = objProp.Value
                    ' A zero code makes the final KeyChar assignment replace the handled key with
                    ' character 0.
                    Keyascii = 0

                Case System.Windows.Forms.Keys.Enter 'Enter

                    ' Accepts text that IsNumeric approves and that contains no decimal point;
                    ' "12" passes, while "12.0" and "abc" go to the not-numeric message.
                    If IsNumeric(txtOption(index).Text) And InStr(1, txtOption(index).Text, ".") = 0 Then
                        ' The minimum is 1 + 4 * Abs(CInt(index = 1)), and CInt(True) is -1, so
                        ' box 1 needs at least 5 and every other box at least 1. With nNewNum at
                        ' least 5, the divisor nNewNum - 2 used below is at least 3.
                        If CShort(txtOption(index).Text) >= 1 + 4 * System.Math.Abs(CInt(index = 1)) Then
                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If CShort(txtOption(index).Text) <> objProp.Value Then
                                ' Boxes other than 1 are written directly when the number changes;
                                ' box 1 goes through the node dialog.
                                If index <> 1 Then
                                    'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    objProp.Value = CShort(txtOption(index).Text)
                                Else
                                    'The following section is to safeguard against infinite loops which happen
                                    'when the user changes the focus of the form in the message box.
                                    'This occurs when a navigate to node message box is brought to the front
                                    'of the form by clicking the main VB form for example.
                                    If bFlag Then
                                        ' Leaving here also skips the KeyChar reset at the end, so
                                        ' the nested Enter key is not replaced.
                                        objProp = Nothing
                                        Me.Cursor = Cursors.Default
                                        Exit Sub
                                    Else
                                        bFlag = True
                                    End If


                                    ' The modal dialog's ButtonPressed is read before Dispose,
                                    ' because the form is discarded right after.
                                    mActiveNodeHandle = New frmNodeHandle
                                    Call mActiveNodeHandle.ShowDialog()

                                    iButton = mActiveNodeHandle.ButtonPressed
                                    mActiveNodeHandle.Dispose()
                                    mActiveNodeHandle = Nothing

                                    Select Case iButton
                                        Case ADSIMShared.commands.ocafOneToAll
                                            'LEAVE EXTERNAL NODES INTACT

                                            ControlContext.DisableIncrementalUpdate()
                                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                            objProp.Value = CShort(txtOption(index).Text)
                                            ControlContext.EnableIncrementalUpdate()

                                            ' The node count changes first with incremental
                                            ' updates off, then Initialize_Unit fills every node
                                            ' from node 1, so the old profile is not carried over.
                                            Call ControlContext.Initialize_Unit()


                                        Case ADSIMShared.commands.ocafInterpolate
                                            'INTERPOLATE
                                            ControlContext.Application.Msg("Obtaining current values...")
                                            ' DoEvents lets the status message appear before the
                                            ' long read starts.
                                            System.Windows.Forms.Application.DoEvents()

                                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                            nOldNum = objProp.Value
                                            ' nOldNum is still the stored count, because the
                                            ' property is not written until interpolation has
                                            ' finished; nNewNum comes from the text through
                                            ' implicit conversion.
                                            nNewNum = txtOption(index).Text
                                            nComps = ControlContext.Componentlist.Components.Count

                                            'Grab all values from both phases
                                            ReDim dSrcPoints(nOldNum, 2)
                                            ' Each array gets upper bound nOldNum or nNewNum, and
                                            ' rows 1 to n are used. ReDim starts every slot at 0.
                                            ReDim dDstPoints(nNewNum, 2)
                                            ReDim dSrcPartConc(nOldNum, nComps, 2)
                                            ReDim dDstPartConc(nNewNum, nComps, 2)
                                            ReDim dSrcCs(nOldNum, nComps, 2)
                                            ReDim dDstCs(nNewNum, nComps, 2)
                                            ReDim dSrcW(nOldNum, nComps, 2)
                                            ReDim dDstW(nNewNum, nComps, 2)
                                            ReDim dSrcTempLiq(nOldNum, 2)
                                            ReDim dDstTempLiq(nNewNum, 2)
                                            ReDim dSrcTempSol(nOldNum, 2)
                                            ReDim dDstTempSol(nNewNum, 2)
                                            ReDim dSrcTempWall(nOldNum, 2)
                                            ReDim dDstTempWall(nNewNum, 2)

                                            'Check for Isothermal or Adiabatic
                                            bIsothermal = ControlContext.energy_balance_type.Value Like "Isothermal"
                                            ' Tl and Ts are read only when the balance is not
                                            ' Isothermal, Tw also needs the Rigorous wall type,
                                            ' and Cs needs the Fluid film model. Profiles skipped
                                            ' here are neither interpolated nor written back.
                                            bWforNonAdiabatic = Not bIsothermal And ControlContext.Wall_EB_Type.Value Like "Rigorous"
                                            bFluidFilm = ControlContext.Film_Model.Value Like "Fluid"

                                            'First update the values to the base (and peturb)
                                            For i = 1 To nOldNum
                                                If Not bIsothermal Then
                                                    ' Values are read and later written with BaseUnits,
                                                    ' so the interpolation does not depend on the units
                                                    ' shown to the user.
                                                    dSrcTempLiq(i, 1) = ControlContext.Tl(i).Value("BaseUnits")
                                                    dSrcTempLiq(i, 2) = ControlContext.Tl(i).Derivative
                                                    dSrcTempSol(i, 1) = ControlContext.Ts(i).Value("BaseUnits")
                                                    dSrcTempSol(i, 2) = ControlContext.Ts(i).Derivative
                                                    If bWforNonAdiabatic Then
                                                        dSrcTempWall(i, 1) = ControlContext.Tw(i).Value("BaseUnits")
                                                        dSrcTempWall(i, 2) = ControlContext.Tw(i).Derivative
                                                    End If
                                                End If

                                                ' j numbers the components in enumeration order. The
                                                ' write-back loop enumerates the same list, so j
                                                ' maps each value back to the same compound.
                                                j = 0

                                                For Each compound In ControlContext.Componentlist.Components
                                                    j = j + 1
                                                    dSrcPartConc(i, j, 1) = ControlContext.C(i, compound).Value("BaseUnits")
                                                    dSrcPartConc(i, j, 2) = ControlContext.C(i, compound).Derivative
                                                    ' W and Cs are read only for nodes 1 to nOldNum-1,
                                                    ' so the last node is skipped for them.
                                                    If i < nOldNum Then
                                                        dSrcW(i, j, 1) = ControlContext.W(i, compound).Value("BaseUnits")
                                                        dSrcW(i, j, 2) = ControlContext.W(i, compound).Derivative
                                                        If bFluidFilm Then
                                                            dSrcCs(i, j, 1) = ControlContext.Cs(i, compound).Value("BaseUnits")
                                                            dSrcCs(i, j, 2) = ControlContext.Cs(i, compound).Derivative
                                                        End If
                                                    End If
                                                Next compound
                                            Next i


                                            ControlContext.Application.Msg("Interpolating new values...")
                                            System.Windows.Forms.Application.DoEvents()
                                            'Interpolate new values
                                            If Not bIsothermal Then
                                                ' Each profile is treated as a function of node
                                                ' number: source x runs 1 to nOldNum, and targets
                                                ' are spread evenly over the same range.
                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcTempLiq(i, 1)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        ' Target i maps to 1 +
                                                        ' (nOldNum-1)/(nNewNum-1)*(i-1); going from 5 to 9
                                                        ' nodes, i = 3 gives 1 + 4/8*2 = 2 and i = 6 gives
                                                        ' 3.5. The ends are set directly so they land
                                                        ' exactly on 1 and nOldNum.
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                ' Results are read from column 2 of dDstPoints. If
                                                ' CubicSpline returns False, the destination keeps
                                                ' the zeros from ReDim, and those zeros are still
                                                ' written back below.
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstTempLiq(i, 1) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                ' Source y values are reloaded and the target x
                                                ' values refilled before every CubicSpline call,
                                                ' because each call reads from and writes into these
                                                ' shared arrays.
                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcTempLiq(i, 2)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstTempLiq(i, 2) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcTempSol(i, 1)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstTempSol(i, 1) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcTempSol(i, 2)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstTempSol(i, 2) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                ' Tw is interpolated only under the same Rigorous
                                                ' setting that read it.
                                                If bWforNonAdiabatic Then
                                                    For i = 1 To nOldNum
                                                        dSrcPoints(i, 1) = i
                                                        dSrcPoints(i, 2) = dSrcTempWall(i, 1)
                                                    Next i
                                                    For i = 1 To nNewNum
                                                        If i = 1 Then
                                                            dDstPoints(i, 1) = 1
                                                        ElseIf i = nNewNum Then
                                                            dDstPoints(i, 1) = nOldNum
                                                        Else
                                                            dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                        End If
                                                    Next i
                                                    If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                        For i = 1 To nNewNum
                                                            dDstTempWall(i, 1) = dDstPoints(i, 2)
                                                        Next i
                                                    End If

                                                    For i = 1 To nOldNum
                                                        dSrcPoints(i, 1) = i
                                                        dSrcPoints(i, 2) = dSrcTempWall(i, 2)
                                                    Next i
                                                    For i = 1 To nNewNum
                                                        If i = 1 Then
                                                            dDstPoints(i, 1) = 1
                                                        ElseIf i = nNewNum Then
                                                            dDstPoints(i, 1) = nOldNum
                                                        Else
                                                            dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                        End If
                                                    Next i
                                                    If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                        For i = 1 To nNewNum
                                                            dDstTempWall(i, 2) = dDstPoints(i, 2)
                                                        Next i
                                                    End If
                                                End If
                                            End If

                                            For k = 1 To nComps
                                                ' Restores dSrcPoints to nOldNum rows for each
                                                ' component, because the W and Cs pass below shrinks
                                                ' it; ReDim also clears it.
                                                ReDim dSrcPoints(nOldNum, 2)
                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcPartConc(i, k, 1)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstPartConc(i, k, 1) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                For i = 1 To nOldNum
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcPartConc(i, k, 2)
                                                Next i
                                                For i = 1 To nNewNum
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum Then
                                                        dDstPoints(i, 1) = nOldNum
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 1) / (nNewNum - 1) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstPartConc(i, k, 2) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                ' CubicSpline takes every row as a point, so W and Cs get only nOldNum-1 rows.
                                                ReDim dSrcPoints(nOldNum - 1, 2)
                                                For i = 1 To nOldNum - 1
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcW(i, k, 1)
                                                Next i
                                                For i = 1 To nNewNum - 1
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum - 1 Then
                                                        dDstPoints(i, 1) = nOldNum - 1
                                                    Else
                                                        ' W and Cs use grids of nOldNum-1 and nNewNum-1
                                                        ' points, so the spacing is (nOldNum-2)/(nNewNum-2);
                                                        ' going from 5 to 9 nodes, i = 3 maps to 1 + 3/7*2,
                                                        ' about 1.857.
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 2) / (nNewNum - 2) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum - 1
                                                        dDstW(i, k, 1) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                For i = 1 To nOldNum - 1
                                                    dSrcPoints(i, 1) = i
                                                    dSrcPoints(i, 2) = dSrcW(i, k, 2)
                                                Next i
                                                For i = 1 To nNewNum - 1
                                                    If i = 1 Then
                                                        dDstPoints(i, 1) = 1
                                                    ElseIf i = nNewNum - 1 Then
                                                        dDstPoints(i, 1) = nOldNum - 1
                                                    Else
                                                        dDstPoints(i, 1) = 1 + (nOldNum - 2) / (nNewNum - 2) * (i - 1)
                                                    End If
                                                Next i
                                                If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                    For i = 1 To nNewNum
                                                        dDstW(i, k, 2) = dDstPoints(i, 2)
                                                    Next i
                                                End If

                                                ' Cs is interpolated only for the Fluid film model,
                                                ' which is the only case in which it was read.
                                                If bFluidFilm Then
                                                    For i = 1 To nOldNum - 1
                                                        dSrcPoints(i, 1) = i
                                                        dSrcPoints(i, 2) = dSrcCs(i, k, 1)
                                                    Next i
                                                    For i = 1 To nNewNum - 1
                                                        If i = 1 Then
                                                            dDstPoints(i, 1) = 1
                                                        ElseIf i = nNewNum - 1 Then
                                                            dDstPoints(i, 1) = nOldNum - 1
                                                        Else
                                                            dDstPoints(i, 1) = 1 + (nOldNum - 2) / (nNewNum - 2) * (i - 1)
                                                        End If
                                                    Next i
                                                    If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                        For i = 1 To nNewNum - 1
                                                            dDstCs(i, k, 1) = dDstPoints(i, 2)
                                                        Next i
                                                    End If

                                                    For i = 1 To nOldNum - 1
                                                        dSrcPoints(i, 1) = i
                                                        dSrcPoints(i, 2) = dSrcCs(i, k, 2)
                                                    Next i
                                                    For i = 1 To nNewNum - 1
                                                        If i = 1 Then
                                                            dDstPoints(i, 1) = 1
                                                        ElseIf i = nNewNum - 1 Then
                                                            dDstPoints(i, 1) = nOldNum - 1
                                                        Else
                                                            dDstPoints(i, 1) = 1 + (nOldNum - 2) / (nNewNum - 2) * (i - 1)
                                                        End If
                                                    Next i
                                                    If ADSIMShared.General.CubicSpline(dSrcPoints, dDstPoints) Then
                                                        For i = 1 To nNewNum - 1
                                                            dDstCs(i, k, 2) = dDstPoints(i, 2)
                                                        Next i
                                                    End If
                                                End If

                                            Next k

                                            'pin values and change nodal points
                                            ControlContext.Application.Msg("Changing nodes...")
                                            System.Windows.Forms.Application.DoEvents()
                                            ' The count is set before the write-back, and the
                                            ' write-back addresses nodes up to nNewNum.
                                            ControlContext.DisableIncrementalUpdate()
                                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                            objProp.Value = CShort(txtOption(index).Text)
                                            ControlContext.EnableIncrementalUpdate()
                                            ControlContext.Application.Msg("Writing back new values...")
                                            System.Windows.Forms.Application.DoEvents()

                                            ' Each node gets its interpolated value in base units
                                            ' and its derivative, and copies its Spec from node 1,
                                            ' so every node shares node 1's spec.
                                            For i = 1 To nNewNum
                                                If Not bIsothermal Then
                                                    ControlContext.Tl(i).Value("BaseUnits") = dDstTempLiq(i, 1)
                                                    ControlContext.Tl(i).Spec = ControlContext.Tl(1).Spec
                                                    ControlContext.Tl(i).Derivative = dDstTempLiq(i, 2)
                                                    ControlContext.Ts(i).Value("BaseUnits") = dDstTempSol(i, 1)
                                                    ControlContext.Ts(i).Spec = ControlContext.Ts(1).Spec
                                                    ControlContext.Ts(i).Derivative = dDstTempSol(i, 2)
                                                    If bWforNonAdiabatic Then
                                                        ControlContext.Tw(i).Value("BaseUnits") = dDstTempWall(i, 1)
                                                        ControlContext.Tw(i).Spec = ControlContext.Tw(1).Spec
                                                        ControlContext.Tw(i).Derivative = dDstTempWall(i, 2)
                                                    End If
                                                End If

                                                j = 0

                                                For Each compound In ControlContext.Componentlist.Components
                                                    j = j + 1
                                                    ControlContext.C(i, compound).Value("BaseUnits") = dDstPartConc(i, j, 1)
                                                    ControlContext.C(i, compound).Spec = ControlContext.C(1, compound).Spec
                                                    ControlContext.C(i, compound).Derivative = dDstPartConc(i, j, 2)
                                                    ' W and Cs are written only on nodes 1 to nNewNum-1,
                                                    ' mirroring the read.
                                                    If i < nNewNum Then
                                                        ControlContext.W(i, compound).Value("BaseUnits") = dDstW(i, j, 1)
                                                        ControlContext.W(i, compound).Spec = ControlContext.W(1, compound).Spec
                                                        ControlContext.W(i, compound).Derivative = dDstW(i, j, 2)
                                                        If bFluidFilm Then
                                                            ControlContext.Cs(i, compound).Value("BaseUnits") = dDstCs(i, j, 1)
                                                            ControlContext.Cs(i, compound).Spec = ControlContext.Cs(1, compound).Spec
                                                            ControlContext.Cs(i, compound).Derivative = dDstCs(i, j, 2)
                                                        End If
                                                    End If
                                                Next compound
                                            Next i

                                        ' Cancel restores the text box from the stored value and
                                        ' leaves the property unchanged.
                                        Case ADSIMShared.commands.ocafCancel
                                            'undo - write back original value to Base Unit as it has been truncated...
                                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                            txtOption(index).Text = objProp.Value

                                    End Select

                                    ' Cleared when the dialog path ends, so the next Enter in box
                                    ' 1 opens the dialog again.
                                    bFlag = False
                                End If
                            End If
                        Else
                            ' The minimum shown uses the same formula as the check: 5 for box 1
                            ' and 1 for the others.
                            MsgBox("The value you have entered" & vbCrLf & "is less than " & 1 + 4 * System.Math.Abs(CInt(index = 1)) & "!" & vbCrLf & vbCrLf & "Previous value restored.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Invalid Value")
                            'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            txtOption(index).Text = objProp.Value
                        End If
                    Else
                        MsgBox("The value you have entered" & vbCrLf & "is not numeric or an integer!" & vbCrLf & vbCrLf & "Previous value restored.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Invalid Value")
                        'UPGRADE_WARNING: Couldn't resolve default property of object objProp.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        txtOption(index).Text = objProp.Value
                    End If
                    ' Accepted and refused entries alike end with the Enter key replaced by
                    ' character 0.
                    Keyascii = 0
            End Select

            objProp = Nothing
            'Set cursor to default
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("txtOption_KeyPress")
            'Set cursor to default
            Me.Cursor = Cursors.Default
            ' The Catch also clears bFlag, so an error inside the dialog path does not block later
            ' edits to box 1.
            mActiveNodeHandle = Nothing
            bFlag = False
        End Try

        'UPGRADE_WARNING: Couldn't resolve default property of object eventArgs.KeyChar. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        eventArgs.KeyChar = Chr(Keyascii)

    End Sub
    Private Sub Liq_Layer_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

    ''' <summary>
    ''' Opens the topic given by HelpID in strHelpFile; a failure is reported through DisplayError
    ''' rather than raised.
    ''' </summary>
    Public Overrides Sub OpenHelp()
        Try
            Call CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)
        Catch
            DisplayError("OpenHelp")
        End Try
    End Sub

    Private Sub NumberOfNodes_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtOption_1.Leave
        ' Leaving the node box commits it as if Enter were pressed. Leave, unlike LostFocus, does
        ' not fire again when the node dialog or a refusal message takes the focus; bFlag in
        ' txtOption_KeyPress still stops a nested call.
        Call txtOption_KeyPress(eventSender, New System.Windows.Forms.KeyPressEventArgs(ChrW(System.Windows.Forms.Keys.Enter)))
    End Sub

End Class
