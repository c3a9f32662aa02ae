Option Compare Text

Imports ADSIMShared
Imports Infragistics.Win.UltraWinDataSource

Partial Public Class Gas_Layer
    Inherits UserControlBase

    ''' <summary>
    ''' Handles Escape and Enter in the option text boxes. Escape restores the stored value. Enter
    ''' validates the entry as an integer at or above a minimum and then stores it. For Index 1
    ''' (node count) and Index 32 (particle count) in 1-D, the current profiles are first
    ''' interpolated onto the new grid with cubic splines and written back after the change.
    ''' </summary>
    Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
        ' Asc turns the typed character into its character code. The Escape key gives 27 and the
        ' Enter key gives 13. These are also the numeric values of Keys.Escape and Keys.Enter, so
        ' the Select Case below can compare this Short with those enum members directly.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' GetIndex maps the sender back to its position in the txtOption control array. Index then
        ' decides three things: which Tag names the variable, the minimum value accepted, and
        ' which branch handles Enter (1, 32, or all other options).
        Dim Index As Short = txtOption.GetIndex(eventSender)

        ' Held as Object, so Value, Spec and the indexed members are bound late, at run time. Any
        ' failure during that binding is raised as an exception and ends in the Catch block.
        Dim tempptr As Object
        ' NN_a and NN change meaning with the branch. For Index 1 they are the old and new axial
        ' node counts. For Index 32, NN_a is the fixed axial node count and NN is the new particle
        ' count.
        Dim NN_a As Integer
        Dim NN As Integer
        ' Indexp is a particle point count. In the Index 1 branch it comes from NPart and only
        ' sizes and bounds the particle arrays. In the Index 32 branch it is the particle count
        ' before the change.
        Dim Indexp As Integer
        ' k is the node number in the read and write loops, and the spline row in every
        ' interpolation block.
        Dim k As Integer
        ' j changes role from stage to stage. It is the interior particle point in the read and
        ' write loops, but the component position in the interpolation loops of the Index 1
        ' branch.
        Dim j As Integer
        ' ii is the interior particle point in the Index 1 interpolation and the axial node in the
        ' Index 32 interpolation.
        Dim ii As Integer
        ' Component is whatever the component collections enumerate. It is passed back unchanged
        ' as a key to indexed members such as Y(k, Component) and Material_Balance(Component).
        Dim Component As Object
        ' i counts components in enumeration order. It reaches 1 after its first increment, and it
        ' is the component index into every per-component array.
        Dim i As Integer
        ' ComP and SolidComP set the upper bound of the component dimension of the arrays. The
        ' enumeration counter reaches exactly these values at the last component of each list.
        Dim ComP As Integer
        Dim SolidComP As Integer
        ' Each flag below is computed once from the unit's option values. It is then reused
        ' unchanged in the read, spline and write stages of the Index 1 interpolation.
        Dim IsothermalS As Boolean
        Dim RigorousWall As Boolean
        Dim HeteroSolids As Boolean
        Dim Kinetic_MacroMicro As Boolean
        Dim MomentumBalType As Boolean
        Dim FB_Drag As Boolean
        Dim FB_Part_Bal As Boolean
        Dim PartBalV2 As Boolean
        ' Holds the frmNodeHandle result. It is compared only against members of commands.
        Dim ButtonPressed As Short
        ' The dialog is created, shown modally and disposed inside the Index 1 branch only. The
        ' Catch block also clears this reference.
        Dim frmTemp As frmNodeHandle

        ' P_Thing and p_Chi form the one input/output pair used by every CubicSpline call. In
        ' both, column 1 is x and column 2 is y. P_Thing supplies the known points, p_Chi supplies
        ' the x values to evaluate, and the results come back in p_Chi column 2.
        Dim P_Thing(,) As Double
        Dim p_Chi(,) As Double
        ' The Vg arrays hold one value per node and have no derivative slot.
        Dim Vg_thing() As Double
        Dim Vg_chi() As Double
        ' pthing and pchi keep only the Y value per node and component. For Y, no derivative is
        ' read, interpolated or written.
        Dim pthing(,) As Double
        Dim pchi(,) As Double
        ' t_thing and T_chi hold the Material_Balance C(1).X value in slot 1 and its derivative in
        ' slot 2, per node and component.
        Dim t_thing(,,) As Double
        Dim T_chi(,,) As Double
        ' The W arrays hold the value and derivative of W(k, Component) per node and component.
        Dim W_thing(,,) As Double
        Dim W_chi(,,) As Double
        ' The Tg, Ts and Tw arrays hold only the node temperature value. The matching TgX, TsX and
        ' TwX arrays hold the energy-balance X value and derivative.
        Dim Tg_thing() As Double
        Dim Tg_chi() As Double
        Dim TgX_thing(,) As Double
        Dim TgX_chi(,) As Double
        Dim Ts_thing() As Double
        Dim Ts_chi() As Double
        Dim TsX_thing(,) As Double
        Dim TsX_chi(,) As Double
        Dim Tw_thing() As Double
        Dim Tw_chi() As Double
        Dim TwX_thing(,) As Double
        Dim TwX_chi(,) As Double
        ' The CMS arrays are filled only when the kinetic model matches "Micro & Macropore".
        ' Otherwise they stay zero and are neither splined nor written.
        Dim CMS_Thing(,,) As Double
        Dim CMS_Chi(,,) As Double
        ' The four dimensions are node, particle point, component and value/derivative. The Index
        ' 32 branch reuses these arrays with a particle dimension of Indexp - 1 on the old side
        ' and NN - 1 on the new side.
        Dim Part_q_Thing(,,,) As Double
        Dim Part_q_Chi(,,,) As Double
        ' The _sol pair holds the Part_Bal_V2 cp profiles. They are kept apart from q so each can
        ' be splined and written back on its own.
        Dim Part_q_thing_sol(,,,) As Double
        Dim Part_q_chi_sol(,,,) As Double
        ' The Csol arrays are indexed by position in the solid component list, not by gas
        ' component.
        Dim Csol_thing(,,) As Double
        Dim Csol_chi(,,) As Double

        ' Any exception raised before the end of the Select Case is reported once through
        ' DisplayError. Nothing is rolled back, so values already written to the unit stay
        ' written.
        Try

            ' The wait cursor is set first. The normal end, every Exit Sub and the Catch block
            ' each set it back to Default.
            Me.Cursor = Cursors.WaitCursor
            ' The Tag of each text box names the variable under this unit's path. tempptr is the
            ' resolved variable that is read and written below.
            tempptr = Flowsheet.Resolve(Me.ControlContext.GetPath & "." & txtOption(Index).Tag) 'assumes Option Tag Is also the Variable Name
            ' Only Escape and Enter are handled. Any other key passes through untouched: KeyAscii
            ' keeps its code, Handled is not set, and the text box takes the character as usual.
            Select Case KeyAscii
                ' Keys.Escape has the value 27, the same code Asc returns for the Escape
                ' character, so this case matches KeyAscii.
                Case Keys.Escape
                    ' Escape discards the edit and shows the stored value again.
                    txtOption(Index).Text = tempptr.Value
                    ' Zero marks the key as consumed, and Handled is set from it after the Select
                    ' Case.
                    KeyAscii = 0
                ' Keys.Enter has the value 13, the carriage-return code the Enter key produces in
                ' KeyPress. Every Enter outcome that reaches the end of this case sets KeyAscii to
                ' 0. The Exit Sub paths inside return before Handled is set.
                Case Keys.Enter
                    ' Input is accepted only if IsNumeric passes and it contains no ".". A value
                    ' such as "-3" passes here and is then rejected by the minimum check. A number
                    ' beyond the Short range makes CShort throw, and the Catch block reports it.
                    If IsNumeric(txtOption(Index).Text) And InStr(1, txtOption(Index).Text, ".", CompareMethod.Text) = 0 Then
                        ' The minimum is 5 for Index 1, 29 and 32, and 1 for every other option.
                        ' In VB, CInt(True) is -1, and Math.Abs turns that into 1. So Index 32
                        ' gives 1 + 4 * 1 = 5, and Index 7 gives 1 + 4 * 0 = 1. The remap branches
                        ' below divide by NN - 1 and by NN - 3. This bound keeps both divisors at
                        ' 2 or more for the new value.
                        If CShort(txtOption(Index).Text) >= 1 + 4 * Math.Abs(CInt(Index = 1 Or Index = 29 Or Index = 32)) Then
                            ' If the entered value equals the stored one, nothing happens: no
                            ' remapping and no message.
                            If CShort(txtOption(Index).Text) <> tempptr.Value Then

                                'Do something special in case previous Gas_Nodes <> New Gas_Nodes
                                If Index = 1 Then
                                    ' viewing blocks re-entry while a node change is in progress.
                                    ' The DoEvents calls below let further key presses be handled
                                    ' while this one is still running. Without the flag, a second
                                    ' Enter would start another remap on half-changed data. Every
                                    ' path after it is set clears it again, including the Catch
                                    ' block.
                                    If viewing Then
                                        ' The reference is released here because the early return
                                        ' skips the release at the end of the Try block.
                                        tempptr = Nothing
                                        Me.Cursor = Cursors.Default
                                        ' viewing stays True on this return. It belongs to the
                                        ' call already in progress, and that call clears it when
                                        ' it finishes.
                                        Exit Sub
                                    End If
                                    ' Set before any dialog or DoEvents, so a nested key press
                                    ' sees it at once.
                                    viewing = True
                                    ' Outside 1-D the node count is stored directly with no
                                    ' remapping, and viewing is cleared before the early exit so
                                    ' later edits are not blocked.
                                    If Not Me.ControlContext.Dimension.Value Like "1-D" Then 'If you are not in 1-D
                                        ' The text has already passed CShort in the minimum check,
                                        ' so CInt cannot overflow here.
                                        tempptr.Value = CInt(txtOption(Index).Text)
                                        ' Cleared here because this early exit skips the clear
                                        ' that follows the dialog handling.
                                        viewing = False
                                        Me.Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                    ' ButtonPressed decides what happens. 0 sets the new count and
                                    ' reinitializes the unit without keeping profiles. 1 remaps
                                    ' the current profiles onto the new grid. 2 puts the old value
                                    ' back in the text box. Any other value leaves the variable
                                    ' unchanged.
                                    frmTemp = New frmNodeHandle
                                    ' ShowDialog is modal, so execution waits here until the user
                                    ' closes the dialog.
                                    frmTemp.ShowDialog()
                                    ' The result is read before Dispose, while the form object is
                                    ' still in use.
                                    ButtonPressed = frmTemp.ButtonPressed
                                    frmTemp.Dispose()
                                    frmTemp = Nothing
                                    ' The three results are tested in order. A result that matches
                                    ' none of them skips every branch but still reaches the line
                                    ' that clears viewing.
                                    If ButtonPressed = commands.ocafOneToAll Then
                                        ' Incremental updates are off only around the count
                                        ' assignment, and are turned back on before the unit is
                                        ' reinitialized.
                                        Me.ControlContext.DisableIncrementalUpdate()
                                        ' No profiles are read or written on this path, so none of
                                        ' the old values carry over to the new grid.
                                        tempptr.Value = CShort(txtOption(Index).Text)
                                        Me.ControlContext.EnableIncrementalUpdate()
                                        ' Reinitializing after the count change rebuilds the
                                        ' unit's profiles instead of carrying the old ones over.
                                        Me.ControlContext.Initialize_Unit()
                                    ElseIf ButtonPressed = commands.ocafInterpolate Then ' if you chose to keep previous results
                                        ' Status messages mark the four stages of the remap:
                                        ' obtain, interpolate, change nodes and write back.
                                        Me.ControlContext.Application.Msg("Obtaining current values...")
                                        ' DoEvents lets the status message paint before the long
                                        ' read loop. It also lets other events run, which is why
                                        ' viewing was set beforehand.
                                        System.Windows.Forms.Application.DoEvents()
                                        ' NN_a is read from the variable before it is changed, so
                                        ' it is the old node count. NN is the requested count.
                                        NN_a = tempptr.Value
                                        NN = CInt(txtOption(Index).Text)
                                        ' Component counts are read once, before any array is
                                        ' sized. The For Each counter i must end at these same
                                        ' counts for the array bounds to hold.
                                        ComP = Me.ControlContext.Componentlist.Components.Count
                                        SolidComP = Me.ControlContext.SolidComponentList.Components.Count
                                        ' NPart gives the particle point count. The particle
                                        ' arrays are sized to Indexp - 1, the highest interior
                                        ' point read.
                                        Indexp = Me.ControlContext.NPart.Value
                                        ' Every dimension is used from index 1, so index 0 stays
                                        ' unused. A last dimension of size 2 holds the value in
                                        ' slot 1 and the derivative in slot 2. Arrays ending in
                                        ' _thing or _Thing are sized by the old count NN_a, and
                                        ' those ending in _chi or _Chi by the new count NN.
                                        ReDim P_Thing(NN_a, 2)
                                        ' p_Chi has one row per new node, so each spline call
                                        ' evaluates exactly NN points.
                                        ReDim p_Chi(NN, 2)
                                        ReDim Vg_thing(NN_a)
                                        ReDim Vg_chi(NN)
                                        ' One column per gas component, addressed by the
                                        ' enumeration counter, so column 0 stays unused.
                                        ReDim pthing(NN_a, ComP)
                                        ReDim pchi(NN, ComP)
                                        ReDim t_thing(NN_a, ComP, 2)
                                        ReDim T_chi(NN, ComP, 2)
                                        ReDim W_thing(NN_a, ComP, 2)
                                        ReDim W_chi(NN, ComP, 2)
                                        ReDim Tg_thing(NN_a)
                                        ReDim Tg_chi(NN)
                                        ReDim TgX_thing(NN_a, 2)
                                        ReDim TgX_chi(NN, 2)
                                        ReDim Ts_thing(NN_a)
                                        ReDim Ts_chi(NN)
                                        ReDim TsX_thing(NN_a, 2)
                                        ReDim TsX_chi(NN, 2)
                                        ReDim Tw_thing(NN_a)
                                        ReDim Tw_chi(NN)
                                        ReDim TwX_thing(NN_a, 2)
                                        ReDim TwX_chi(NN, 2)
                                        ReDim CMS_Thing(NN_a, ComP, 2)
                                        ReDim CMS_Chi(NN, ComP, 2)
                                        ' The particle arrays are allocated even when neither
                                        ' particle model is active. They then stay zero and are
                                        ' not written back.
                                        ReDim Part_q_Thing(NN_a, Indexp - 1, ComP, 2)
                                        ReDim Part_q_Chi(NN, Indexp - 1, ComP, 2)
                                        ReDim Part_q_thing_sol(NN_a, Indexp - 1, ComP, 2)
                                        ReDim Part_q_chi_sol(NN, Indexp - 1, ComP, 2)
                                        ' These flags decide which profiles are handled. Reading,
                                        ' interpolation and write-back each test the same flags,
                                        ' so the three stages stay in step. If a condition changes
                                        ' in one stage, it must change in all three.
                                        IsothermalS = Me.ControlContext.energy_balance_type.Value Like "Isothermal"
                                        ' Wall temperatures are handled only when the energy
                                        ' balance is not isothermal. That is why the wall blocks
                                        ' sit inside the non-isothermal blocks in the read, spline
                                        ' and write stages.
                                        RigorousWall = Not IsothermalS And Me.ControlContext.Wall_EB_Type.Value Like "Rigorous"
                                        ' Both the reaction type and the solids option must match
                                        ' before solid profiles are carried over.
                                        HeteroSolids = Me.ControlContext.Reaction_Type.Value Like "Heterogenous" And Me.ControlContext.Solids_Present.Value Like "Yes"
                                        ' The Csol arrays get a zero-width component dimension by
                                        ' default, so they exist even when no solid data is
                                        ' copied. They are widened only when HeteroSolids is set and
                                        ' there are solid components.
                                        ReDim Csol_thing(NN_a, 0, 2)
                                        ' An upper bound of 0 gives a single unused column. That
                                        ' keeps the arrays valid when the solid loops never touch
                                        ' them.
                                        ReDim Csol_chi(NN, 0, 2)
                                        ' The count test means a heterogenous reaction with no
                                        ' solid components keeps the narrow arrays.
                                        If HeteroSolids And SolidComP > 0 Then
                                            ReDim Csol_thing(NN_a, SolidComP, 2)
                                            ReDim Csol_chi(NN, SolidComP, 2)
                                        End If
                                        ' This is a whole-string match under Option Compare Text,
                                        ' and "&" is an ordinary character in a Like pattern. So
                                        ' only the exact text "Micro & Macropore", in any letter
                                        ' case, turns on the Cms profiles.
                                        Kinetic_MacroMicro = Me.ControlContext.Kinetic_Model.Value Like "Micro & Macropore"
                                        ' Vg is carried over only when the momentum balance type
                                        ' is anything other than "Constant Pressure & Velocity".
                                        MomentumBalType = Not Me.ControlContext.Momentum_Balance_Type.Value Like "Constant Pressure & Velocity"
                                        FB_Drag = Not Me.ControlContext.Kinetic_Model.Value Like "Particle MB"
                                        ' Under Option Compare Text, Like with a pattern that has
                                        ' no wildcards is a whole-string, case-insensitive match.
                                        ' So "Particle MB 2" does not match "Particle MB", and
                                        ' FB_Part_Bal and PartBalV2 are never both true. That is
                                        ' why the two blocks below can write into the same
                                        ' Part_q_Thing slots without overlap.
                                        FB_Part_Bal = Me.ControlContext.Kinetic_Model.Value Like "Particle MB"
                                        PartBalV2 = Me.ControlContext.Kinetic_Model.Value Like "Particle MB 2"

                                        ' The read loop covers nodes 1 to NN_a while the stored
                                        ' node count is still NN_a.
                                        For k = 1 To NN_a
                                            ' Vg is read only when the momentum balance is not
                                            ' "Constant Pressure & Velocity". The same test guards
                                            ' its interpolation and its write-back.
                                            If MomentumBalType Then Vg_thing(k) = Me.ControlContext.Vg(k).Value("BaseUnits") 'Gas superficial velocity
                                            ' For an isothermal balance, Tg, Ts and their X
                                            ' profiles are all skipped together. Their arrays then
                                            ' stay zero and are neither splined nor written.
                                            If IsothermalS = False Then
                                                ' Each value is read with the "BaseUnits" argument.
                                                ' The write-back passes the same argument, so no
                                                ' unit conversion happens between reading and
                                                ' writing.
                                                Tg_thing(k) = Me.ControlContext.Tg(k).Value("BaseUnits") 'Gas temperature
                                                ' Only the first Gas_Energy_Balance and its first Tg
                                                ' entry are handled. X(k) picks node k within it.
                                                TgX_thing(k, 1) = Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(k).Value("BaseUnits")
                                                ' The value and its derivative are interpolated as
                                                ' two separate profiles. Each is written back to its
                                                ' own slot.
                                                TgX_thing(k, 2) = Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(k).Derivative

                                                ' Ts follows the same pattern as Tg: the node value
                                                ' goes into Ts_thing, and the X value and derivative
                                                ' go into TsX_thing.
                                                Ts_thing(k) = Me.ControlContext.Ts(k).Value("BaseUnits") 'Solid temperature
                                                TsX_thing(k, 1) = Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(k).Value("BaseUnits")
                                                TsX_thing(k, 2) = Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(k).Derivative
                                                ' RigorousWall already includes the non-isothermal
                                                ' condition, so this inner test only adds the wall
                                                ' type check.
                                                If RigorousWall Then
                                                    Tw_thing(k) = Me.ControlContext.Tw(k).Value("BaseUnits")
                                                    TwX_thing(k, 1) = Me.ControlContext.Wall_EB(1).Tw(1).X(k).Value("BaseUnits")
                                                    TwX_thing(k, 2) = Me.ControlContext.Wall_EB(1).Tw(1).X(k).Derivative
                                                End If
                                            End If

                                            ' i restarts at 0 for every node, so a component has
                                            ' the same position at every node.
                                            i = 0
                                            ' i follows the enumeration order of
                                            ' Componentlist.Components. The write-back loop
                                            ' enumerates the list again and uses the same i, so
                                            ' the list order must not change between reading and
                                            ' writing.
                                            For Each Component In Me.ControlContext.Componentlist.Components
                                                i = i + 1
                                                ' Only the Y value is kept. At write-back, the Spec
                                                ' of each node is copied from node 1.
                                                pthing(k, i) = Me.ControlContext.Y(k, Component).Value("BaseUnits")
                                                ' Only C index 1 of each component's material
                                                ' balance is handled, read at node k.
                                                t_thing(k, i, 1) = Me.ControlContext.Material_Balance(Component).C(1).X(k).Value("BaseUnits")
                                                t_thing(k, i, 2) = Me.ControlContext.Material_Balance(Component).C(1).X(k).Derivative
                                                ' W is indexed by node and then component directly.
                                                ' The material balance is indexed by component
                                                ' first.
                                                W_thing(k, i, 1) = Me.ControlContext.W(k, Component).Value("BaseUnits")
                                                W_thing(k, i, 2) = Me.ControlContext.W(k, Component).Derivative

                                                ' The Cms value and derivative go into slots 1 and
                                                ' 2, the same layout as the other profiles.
                                                If Kinetic_MacroMicro Then
                                                    CMS_Thing(k, i, 1) = Me.ControlContext.Cms(k, Component).Value("BaseUnits")
                                                    CMS_Thing(k, i, 2) = Me.ControlContext.Cms(k, Component).Derivative
                                                End If

                                                ' On the unit, q is indexed by particle point, then
                                                ' node, then component. Part_q_Thing stores node
                                                ' first. The write-back swaps the order back the
                                                ' same way.
                                                If FB_Part_Bal Then
                                                    ' Only interior particle points 2 to Indexp - 1 are
                                                    ' kept. The end points 1 and Indexp are not read,
                                                    ' and when Indexp is below 3 this loop does nothing.
                                                    For j = 2 To Indexp - 1
                                                        ' Example: with Indexp = 5, points 2, 3 and 4 are
                                                        ' read at every node for every component.
                                                        Part_q_Thing(k, j, i, 1) = Me.ControlContext.Part_Bal(1).q(j, k, Component).Value("BaseUnits")
                                                        Part_q_Thing(k, j, i, 2) = Me.ControlContext.Part_Bal(1).q(j, k, Component).Derivative
                                                    Next j
                                                End If
                                                ' This block also stores cp into Part_q_thing_sol.
                                                ' That array is filled only for PartBalV2, and its
                                                ' remap and write-back are likewise limited to
                                                ' PartBalV2.
                                                If PartBalV2 Then
                                                    For j = 2 To Indexp - 1
                                                        Part_q_Thing(k, j, i, 1) = Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Value("BaseUnits")
                                                        Part_q_Thing(k, j, i, 2) = Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Derivative

                                                        ' cp uses the same (particle point, node, component)
                                                        ' index order as q.
                                                        Part_q_thing_sol(k, j, i, 1) = Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Value("BaseUnits")
                                                        Part_q_thing_sol(k, j, i, 2) = Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Derivative
                                                    Next j
                                                End If
                                            Next Component

                                            ' i is reused for the solid list and restarts at 0, so
                                            ' solid positions start at 1 regardless of how many
                                            ' gas components came before.
                                            i = 0
                                            ' The loop runs even when HeteroSolids is False. In
                                            ' that case it only advances i and reads nothing.
                                            For Each Component In Me.ControlContext.SolidComponentList.Components
                                                i = i + 1
                                                If HeteroSolids Then
                                                    Csol_thing(k, i, 1) = Me.ControlContext.Csol(k, Component).Value("BaseUnits")
                                                    Csol_thing(k, i, 2) = Me.ControlContext.Csol(k, Component).Derivative
                                                End If
                                            Next Component
                                        Next k
                                        '------------------------
                                        Me.ControlContext.Application.Msg("Interpolating new values...")
                                        ' Lets the status message appear before the interpolation
                                        ' stage starts.
                                        System.Windows.Forms.Application.DoEvents()
                                        'Interpolate old values to new set of values
                                        If MomentumBalType Then
                                            ' The known points sit at x = 1 to NN_a, the old node
                                            ' numbers. So the spline runs along the node index,
                                            ' not along a physical length.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = Vg_thing(k)
                                            Next
                                            ' Each new node gets an x between 1 and NN_a. When the
                                            ' grid shrinks, for example NN_a = 9 and NN = 5, new
                                            ' nodes 2, 3 and 4 map to 1 + 8 / 4 * (k - 1) = 3, 5
                                            ' and 7. Every other old node is then hit exactly.
                                            For k = 1 To NN
                                                ' The two ends are set directly, not through the
                                                ' formula, so they are exact whole numbers and not
                                                ' the result of a floating-point division.
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    ' Maps new node k onto the old node-index axis,
                                                    ' because the spline is built on x = 1 to NN_a. For
                                                    ' example, with NN_a = 5 and NN = 9, k = 2 gives 1 +
                                                    ' 4 / 8 * 1 = 1.5 and k = 5 gives 3. The "/"
                                                    ' operator divides in floating point, so the ratio
                                                    ' is not truncated. The first and last points are
                                                    ' set exactly to 1 and NN_a, so rounding cannot move
                                                    ' them outside the spline range.
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            ' The spline results are read from column 2 of p_Chi.
                                            ' If CubicSpline returns False, Vg_chi keeps the zeros
                                            ' it got from ReDim, and those zeros are written back
                                            ' below. The same holds for every later spline block.
                                            ' P_Thing and p_Chi are shared by all blocks, and each
                                            ' block refills P_Thing and the x column of p_Chi
                                            ' before its call.
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                ' Results are copied out at once, because the next
                                                ' spline call reuses p_Chi.
                                                For k = 1 To NN
                                                    Vg_chi(k) = p_Chi(k, 2)
                                                Next
                                            End If
                                        End If
                                        ' This stage runs six splines: Tg, the TgX value, the TgX
                                        ' derivative, Ts, the TsX value and the TsX derivative.
                                        ' Three more run for the wall when RigorousWall is set.
                                        If IsothermalS = False Then
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = Tg_thing(k)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            ' The node temperature and the X value of the same
                                            ' node go through the same x mapping, so both come
                                            ' from identical positions on the old axis.
                                            If CubicSpline(P_Thing, p_Chi) Then 'Interpolate for temperature
                                                For k = 1 To NN
                                                    Tg_chi(k) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' P_Thing is fully refilled, so nothing from the Tg
                                            ' pass carries into the TgX pass.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = TgX_thing(k, 1)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    TgX_chi(k, 1) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' The derivative slot is splined as its own profile.
                                            ' It is not derived from the interpolated values.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = TgX_thing(k, 2)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    TgX_chi(k, 2) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' The Ts block mirrors the Tg block step for step, on
                                            ' the same old and new axes.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = Ts_thing(k)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then 'Interpolate for temperature
                                                For k = 1 To NN
                                                    Ts_chi(k) = p_Chi(k, 2)
                                                Next
                                            End If
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = TsX_thing(k, 1)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    TsX_chi(k, 1) = p_Chi(k, 2)
                                                Next
                                            End If
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = TsX_thing(k, 2)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    TsX_chi(k, 2) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' The wall blocks use the same old and new node axes
                                            ' as the gas and solid temperatures.
                                            If RigorousWall Then
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Tw_thing(k)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        Tw_chi(k) = p_Chi(k, 2)
                                                    Next
                                                End If
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = TwX_thing(k, 1)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        TwX_chi(k, 1) = p_Chi(k, 2)
                                                    Next
                                                End If
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = TwX_thing(k, 2)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        TwX_chi(k, 2) = p_Chi(k, 2)
                                                    Next
                                                End If
                                            End If
                                        End If

                                        ' j here is the component position and matches i from the
                                        ' read loop. Each component's gas, concentration and W
                                        ' profiles are splined separately.
                                        For j = 1 To ComP
                                            ' All profiles of one component are splined before the
                                            ' next component starts. The order does not matter,
                                            ' because each block writes only its own slots.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = pthing(k, j)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            ' The output for component j goes to column j of pchi,
                                            ' the same position i had when the values were read.
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    pchi(k, j) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' Slot 1 of t_thing is splined here and slot 2 in the
                                            ' next block, so value and derivative are interpolated
                                            ' independently.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = t_thing(k, j, 1)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    T_chi(k, j, 1) = p_Chi(k, 2)
                                                Next
                                            End If
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = t_thing(k, j, 2)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    T_chi(k, j, 2) = p_Chi(k, 2)
                                                Next
                                            End If
                                            ' The W value and derivative follow the same two-pass
                                            ' pattern as the material balance.
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = W_thing(k, j, 1)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    W_chi(k, j, 1) = p_Chi(k, 2)
                                                Next
                                            End If
                                            For k = 1 To NN_a
                                                P_Thing(k, 1) = k
                                                P_Thing(k, 2) = W_thing(k, j, 2)
                                            Next
                                            For k = 1 To NN
                                                If k = 1 Then
                                                    p_Chi(k, 1) = 1
                                                ElseIf k = NN Then
                                                    p_Chi(k, 1) = NN_a
                                                Else
                                                    p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                End If
                                            Next
                                            If CubicSpline(P_Thing, p_Chi) Then
                                                For k = 1 To NN
                                                    W_chi(k, j, 2) = p_Chi(k, 2)
                                                Next
                                            End If
                                            '-------------------- Interpolate CMS if Necessary
                                            If Kinetic_MacroMicro Then
                                                ' When the model is not "Micro & Macropore" these
                                                ' blocks never run. CMS_Chi then stays zero and is
                                                ' not written back.
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = CMS_Thing(k, j, 1)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        CMS_Chi(k, j, 1) = p_Chi(k, 2)
                                                    Next
                                                End If
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = CMS_Thing(k, j, 2)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        CMS_Chi(k, j, 2) = p_Chi(k, 2)
                                                    Next
                                                End If
                                            End If
                                            '-------------------- Interpolate the Particle concentration
                                            If FB_Part_Bal = True Or PartBalV2 = True Then
                                                ' ii is the interior particle point here. The spline
                                                ' runs along the axial nodes for each particle point
                                                ' and component.
                                                For ii = 2 To Indexp - 1
                                                    ' Example: Indexp = 5 gives ii = 2, 3 and 4. That
                                                    ' means three value splines and three derivative
                                                    ' splines for each component.
                                                    For k = 1 To NN_a
                                                        P_Thing(k, 1) = k
                                                        P_Thing(k, 2) = Part_q_Thing(k, ii, j, 1)
                                                    Next
                                                    For k = 1 To NN
                                                        If k = 1 Then
                                                            p_Chi(k, 1) = 1
                                                        ElseIf k = NN Then
                                                            p_Chi(k, 1) = NN_a
                                                        Else
                                                            p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                        End If
                                                    Next
                                                    If CubicSpline(P_Thing, p_Chi) Then
                                                        For k = 1 To NN
                                                            Part_q_Chi(k, ii, j, 1) = p_Chi(k, 2)
                                                        Next
                                                    End If
                                                    For k = 1 To NN_a
                                                        P_Thing(k, 1) = k
                                                        P_Thing(k, 2) = Part_q_Thing(k, ii, j, 2)
                                                    Next
                                                    For k = 1 To NN
                                                        If k = 1 Then
                                                            p_Chi(k, 1) = 1
                                                        ElseIf k = NN Then
                                                            p_Chi(k, 1) = NN_a
                                                        Else
                                                            p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                        End If
                                                    Next
                                                    If CubicSpline(P_Thing, p_Chi) Then
                                                        For k = 1 To NN
                                                            Part_q_Chi(k, ii, j, 2) = p_Chi(k, 2)
                                                        Next
                                                    End If
                                                Next ii
                                            End If
                                            ' cp profiles are splined on the same interior points
                                            ' ii as q, and only for PartBalV2.
                                            If PartBalV2 Then
                                                For ii = 2 To Indexp - 1
                                                    For k = 1 To NN_a
                                                        P_Thing(k, 1) = k
                                                        P_Thing(k, 2) = Part_q_thing_sol(k, ii, j, 1)
                                                    Next
                                                    For k = 1 To NN
                                                        If k = 1 Then
                                                            p_Chi(k, 1) = 1
                                                        ElseIf k = NN Then
                                                            p_Chi(k, 1) = NN_a
                                                        Else
                                                            p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                        End If
                                                    Next
                                                    If CubicSpline(P_Thing, p_Chi) Then
                                                        For k = 1 To NN
                                                            Part_q_chi_sol(k, ii, j, 1) = p_Chi(k, 2)
                                                        Next
                                                    End If
                                                    For k = 1 To NN_a
                                                        P_Thing(k, 1) = k
                                                        P_Thing(k, 2) = Part_q_thing_sol(k, ii, j, 2)
                                                    Next
                                                    For k = 1 To NN
                                                        If k = 1 Then
                                                            p_Chi(k, 1) = 1
                                                        ElseIf k = NN Then
                                                            p_Chi(k, 1) = NN_a
                                                        Else
                                                            p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                        End If
                                                    Next
                                                    If CubicSpline(P_Thing, p_Chi) Then
                                                        For k = 1 To NN
                                                            Part_q_chi_sol(k, ii, j, 2) = p_Chi(k, 2)
                                                        Next
                                                    End If
                                                Next ii
                                            End If
                                        Next j

                                        ' Solid component profiles are remapped only when HeteroSolids
                                        ' is set. Otherwise the Csol arrays stay at zero and are
                                        ' not written back.
                                        For j = 1 To SolidComP
                                            ' The test sits inside the loop. With HeteroSolids
                                            ' False the loop just runs SolidComP times without
                                            ' splining.
                                            If HeteroSolids Then
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Csol_thing(k, j, 1)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        Csol_chi(k, j, 1) = p_Chi(k, 2)
                                                    Next
                                                End If
                                                For k = 1 To NN_a
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Csol_thing(k, j, 2)
                                                Next
                                                For k = 1 To NN
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = NN_a
                                                    Else
                                                        p_Chi(k, 1) = 1 + (NN_a - 1) / (NN - 1) * (k - 1)
                                                    End If
                                                Next
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN
                                                        Csol_chi(k, j, 2) = p_Chi(k, 2)
                                                    Next
                                                End If
                                            End If
                                        Next j

                                        ' The node count is changed only after every old profile
                                        ' has been read and interpolated. The read loops index
                                        ' nodes 1 to NN_a and the write loop indexes nodes 1 to
                                        ' NN, so this assignment must sit between them.
                                        Me.ControlContext.Application.Msg("Changing nodes...")
                                        System.Windows.Forms.Application.DoEvents()
                                        ' Incremental updates are off only around the count
                                        ' assignment. They are turned back on before any value is
                                        ' written back.
                                        Me.ControlContext.DisableIncrementalUpdate()
                                        tempptr.Value = CShort(txtOption(Index).Text)
                                        Me.ControlContext.EnableIncrementalUpdate()
                                        '***************************  Writes back new values ***************************
                                        Me.ControlContext.Application.Msg("Writing back new values...")
                                        ' Status message before the write loop. DoEvents lets it
                                        ' paint, and viewing still blocks a second node change.
                                        System.Windows.Forms.Application.DoEvents()

                                        ' The write loop covers new nodes 1 to NN, taking values
                                        ' from the arrays the splines filled.
                                        For k = 1 To NN
                                            ' This is the same flag as in the read and spline
                                            ' stages, so Vg is written only if it was read.
                                            If MomentumBalType Then
                                                Me.ControlContext.Vg(k).Value("BaseUnits") = Vg_chi(k)
                                                ' Each new node takes the Spec of node 1, so the
                                                ' first node's spec is copied across the whole new
                                                ' grid.
                                                Me.ControlContext.Vg(k).Spec = Me.ControlContext.Vg(1).Spec
                                            End If
                                            ' Each temperature and X profile is written in the
                                            ' same order: value, then node 1's Spec, then
                                            ' derivative.
                                            If IsothermalS = False Then
                                                ' At k = 1 the Spec line assigns node 1's Spec to
                                                ' itself. Node 1 keeps its own spec, and every later
                                                ' node copies it.
                                                Me.ControlContext.Tg(k).Value("BaseUnits") = Tg_chi(k)
                                                Me.ControlContext.Tg(k).Spec = Me.ControlContext.Tg(1).Spec
                                                Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(k).Value("BaseUnits") = TgX_chi(k, 1)
                                                Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(k).Spec = Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(1).Spec
                                                Me.ControlContext.Gas_Energy_Balance(1).Tg(1).X(k).Derivative = TgX_chi(k, 2)

                                                Me.ControlContext.Ts(k).Value("BaseUnits") = Ts_chi(k)
                                                Me.ControlContext.Ts(k).Spec = Me.ControlContext.Ts(1).Spec
                                                Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(k).Value("BaseUnits") = TsX_chi(k, 1)
                                                Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(k).Spec = Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(1).Spec
                                                Me.ControlContext.Solid_Energy_Balance(1).Ts(1).X(k).Derivative = TsX_chi(k, 2)
                                                ' Wall values are written only when they were read
                                                ' and splined.
                                                If RigorousWall Then
                                                    Me.ControlContext.Tw(k).Value("BaseUnits") = Tw_chi(k)
                                                    Me.ControlContext.Tw(k).Spec = Me.ControlContext.Tw(1).Spec
                                                    Me.ControlContext.Wall_EB(1).Tw(1).X(k).Value("BaseUnits") = TwX_chi(k, 1)
                                                    Me.ControlContext.Wall_EB(1).Tw(1).X(k).Spec = Me.ControlContext.Wall_EB(1).Tw(1).X(1).Spec
                                                    Me.ControlContext.Wall_EB(1).Tw(1).X(k).Derivative = TwX_chi(k, 2)
                                                End If
                                            End If

                                            ' i restarts for each node, so it matches the column
                                            ' used in the spline stage.
                                            i = 0
                                            For Each Component In Me.ControlContext.Componentlist.Components
                                                i = i + 1
                                                ' pchi has no derivative slot, so Y gets only a
                                                ' value and a Spec.
                                                Me.ControlContext.Y(k, Component).Value("BaseUnits") = pchi(k, i)
                                                Me.ControlContext.Y(k, Component).Spec = Me.ControlContext.Y(1, Component).Spec
                                                Me.ControlContext.Material_Balance(Component).C(1).X(k).Value("BaseUnits") = T_chi(k, i, 1)
                                                ' Each component's material balance takes its Spec
                                                ' from that same component's node 1, not from a
                                                ' shared template.
                                                Me.ControlContext.Material_Balance(Component).C(1).X(k).Spec = Me.ControlContext.Material_Balance(Component).C(1).X(1).Spec
                                                Me.ControlContext.Material_Balance(Component).C(1).X(k).Derivative = T_chi(k, i, 2)
                                                Me.ControlContext.W(k, Component).Value("BaseUnits") = W_chi(k, i, 1)
                                                ' W likewise takes its Spec from W(1, Component) of
                                                ' the same component.
                                                Me.ControlContext.W(k, Component).Spec = Me.ControlContext.W(1, Component).Spec
                                                Me.ControlContext.W(k, Component).Derivative = W_chi(k, i, 2)
                                                ' Cms is written only when it was read.
                                                If Kinetic_MacroMicro Then
                                                    Me.ControlContext.Cms(k, Component).Value("BaseUnits") = CMS_Chi(k, i, 1)
                                                    Me.ControlContext.Cms(k, Component).Spec = Me.ControlContext.Cms(1, Component).Spec
                                                    Me.ControlContext.Cms(k, Component).Derivative = CMS_Chi(k, i, 2)
                                                End If
                                                ' Only interior points 2 to Indexp - 1 are written.
                                                ' The particle end points are not touched here.
                                                If FB_Part_Bal Then
                                                    For j = 2 To Indexp - 1
                                                        Me.ControlContext.Part_Bal(1).q(j, k, Component).Value("BaseUnits") = Part_q_Chi(k, j, i, 1)
                                                        ' The Spec is taken from the first interior particle
                                                        ' point at node 1 and applied to every interior
                                                        ' point at every node.
                                                        Me.ControlContext.Part_Bal(1).q(j, k, Component).Spec = Me.ControlContext.Part_Bal(1).q(2, 1, Component).Spec
                                                        Me.ControlContext.Part_Bal(1).q(j, k, Component).Derivative = Part_q_Chi(k, j, i, 2)
                                                    Next j
                                                End If
                                                If PartBalV2 Then
                                                    ' The particle count does not change in this branch,
                                                    ' so the same interior range 2 to Indexp - 1 applies
                                                    ' to both reading and writing.
                                                    For j = 2 To Indexp - 1
                                                        Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Value("BaseUnits") = Part_q_Chi(k, j, i, 1)
                                                        ' q(2, 1, Component) is the Spec template for each
                                                        ' component. At j = 2 and k = 1 it is assigned to
                                                        ' itself.
                                                        Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Spec = Me.ControlContext.Part_Bal_V2(1).q(2, 1, Component).Spec
                                                        Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Derivative = Part_q_Chi(k, j, i, 2)

                                                        ' cp follows q, with its own template cp(2, 1,
                                                        ' Component).
                                                        Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Value("BaseUnits") = Part_q_chi_sol(k, j, i, 1)
                                                        Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Spec = Me.ControlContext.Part_Bal_V2(1).cp(2, 1, Component).Spec
                                                        Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Derivative = Part_q_chi_sol(k, j, i, 2)
                                                    Next j
                                                End If
                                            Next Component

                                            i = 0
                                            For Each Component In Me.ControlContext.SolidComponentList.Components
                                                i = i + 1
                                                ' Csol is written only when HeteroSolids was set.
                                                ' Otherwise the loop only counts.
                                                If HeteroSolids Then
                                                    Me.ControlContext.Csol(k, Component).Value("BaseUnits") = Csol_chi(k, i, 1)
                                                    Me.ControlContext.Csol(k, Component).Spec = Me.ControlContext.Csol(1, Component).Spec
                                                    Me.ControlContext.Csol(k, Component).Derivative = Csol_chi(k, i, 2)
                                                End If
                                            Next Component
                                        Next k
                                    ElseIf ButtonPressed = commands.ocafCancel Then
                                        ' Cancelling restores the displayed value. The stored
                                        ' count is left unchanged.
                                        txtOption(Index).Text = tempptr.Value
                                    End If
                                    ' Reached after every dialog outcome, including a result that
                                    ' matched none of the three, so the next node change is
                                    ' allowed.
                                    viewing = False

                                ElseIf Index = 32 Then
                                    ' Outside 1-D the particle count is stored directly with no
                                    ' remapping. In 1-D there is no confirmation dialog, and the
                                    ' particle profiles are always remapped.
                                    If Not Me.ControlContext.Dimension.Value Like "1-D" Then  'If you are not in 1-D
                                        ' Outside 1-D the value is stored as is. viewing is
                                        ' neither checked nor set on this path.
                                        tempptr.Value = CInt(txtOption(Index).Text)
                                        Me.Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                    ' viewing blocks re-entry here as for the node count.
                                    If viewing Then
                                        ' The reference is released before the early return, which
                                        ' skips the release at the end of the Try block.
                                        tempptr = Nothing
                                        Me.Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                    ' Set only after the 1-D check, so the direct-store path above
                                    ' never touches it.
                                    viewing = True

                                    Me.ControlContext.Application.Msg("Obtaining current values...")
                                    System.Windows.Forms.Application.DoEvents()
                                    ' Here the axial node count is fixed. The particle count
                                    ' changes from Indexp, the current value, to NN, the entered
                                    ' value.
                                    NN_a = Me.ControlContext.Nodes.Value
                                    ' Only gas components have particle profiles, so this branch
                                    ' needs no solid count.
                                    ComP = Me.ControlContext.Componentlist.Components.Count
                                    ' Read before the assignment further down, so Indexp is the
                                    ' old particle count.
                                    Indexp = tempptr.Value
                                    ' After the minimum check NN is at least 5, so the new
                                    ' interior range 2 to NN - 1 has at least three points.
                                    NN = CInt(txtOption(Index).Text)
                                    ' Only interior particle points are interpolated. Old points 2
                                    ' to Indexp - 1 become spline x = 1 to Indexp - 2, and new
                                    ' points 2 to NN - 1 are evaluated at NN - 2 positions.
                                    ReDim P_Thing(Indexp - 2, 2)
                                    ' p_Chi has one row per new interior point. With NN = 8 those
                                    ' are rows 1 to 6.
                                    ReDim p_Chi(NN - 2, 2)
                                    ' The node dimension is NN_a on both sides because the axial
                                    ' grid does not change.
                                    ReDim Part_q_Thing(NN_a, Indexp - 1, ComP, 2)
                                    ReDim Part_q_Chi(NN_a, NN - 1, ComP, 2)
                                    ReDim Part_q_thing_sol(NN_a, Indexp - 1, ComP, 2)
                                    ReDim Part_q_chi_sol(NN_a, NN - 1, ComP, 2)
                                    ' These are the same whole-string matches as in the Index 1
                                    ' branch, so at most one of the two flags is True.
                                    FB_Part_Bal = Me.ControlContext.Kinetic_Model.Value Like "Particle MB"
                                    PartBalV2 = Me.ControlContext.Kinetic_Model.Value Like "Particle MB 2"
                                    ' Every node 1 to NN_a is read while the particle count is
                                    ' still Indexp.
                                    For k = 1 To NN_a
                                        i = 0
                                        For Each Component In Me.ControlContext.Componentlist.Components
                                            i = i + 1
                                            ' j is the interior particle point here, running from
                                            ' 2 to Indexp - 1.
                                            For j = 2 To Indexp - 1
                                                ' Each model reads from its own balance object into
                                                ' the same Part_q_Thing slots.
                                                If FB_Part_Bal Then
                                                    Part_q_Thing(k, j, i, 1) = Me.ControlContext.Part_Bal(1).q(j, k, Component).Value("BaseUnits")
                                                    Part_q_Thing(k, j, i, 2) = Me.ControlContext.Part_Bal(1).q(j, k, Component).Derivative
                                                End If
                                                If PartBalV2 Then
                                                    Part_q_Thing(k, j, i, 1) = Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Value("BaseUnits")
                                                    Part_q_Thing(k, j, i, 2) = Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Derivative
                                                    Part_q_thing_sol(k, j, i, 1) = Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Value("BaseUnits")
                                                    Part_q_thing_sol(k, j, i, 2) = Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Derivative
                                                End If
                                            Next j
                                        Next Component
                                    Next k

                                    '------------------ Interpolate Particles if required
                                    Me.ControlContext.Application.Msg("Interpolating new values...")
                                    System.Windows.Forms.Application.DoEvents()
                                    ' j is the component position here, matching i from the read
                                    ' loop.
                                    For j = 1 To ComP
                                        ' In this branch the axial node count stays NN_a, and ii
                                        ' walks the axial nodes. At each node the spline runs
                                        ' across the particle points. This is the reverse of the
                                        ' Index 1 branch, where ii is the particle point and the
                                        ' spline runs along the axial nodes.
                                        For ii = 1 To NN_a
                                            ' With neither particle model active, no splines run.
                                            ' The write loop then writes nothing either.
                                            If FB_Part_Bal Or PartBalV2 Then
                                                ' k runs over the old interior points shifted down
                                                ' by one, so spline row k holds particle point k +
                                                ' 1.
                                                For k = 1 To Indexp - 2
                                                    P_Thing(k, 1) = k
                                                    ' Spline point k holds particle point k + 1, so the
                                                    ' spline's x axis starts at 1.
                                                    P_Thing(k, 2) = Part_q_Thing(ii, k + 1, j, 1)
                                                Next k
                                                ' One row per new interior point, all evaluated on
                                                ' the old interior axis from 1 to Indexp - 2.
                                                ' Example of a shrink: Indexp = 8 and NN = 5 give x
                                                ' = 1, 3.5 and 6.
                                                For k = 1 To NN - 2
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = Indexp - 2
                                                    Else
                                                        ' The formula maps new interior point k onto the old
                                                        ' interior axis 1 to Indexp - 2. For example, with
                                                        ' Indexp = 6 and NN = 8, old points 2 to 5 become x
                                                        ' = 1 to 4. New k = 1 to 6 then give 1 + 3 / 5 * (k
                                                        ' - 1) = 1, 1.6, 2.2, 2.8, 3.4 and 4. The last point
                                                        ' lands on Indexp - 2 through the formula itself.
                                                        p_Chi(k, 1) = 1 + (Indexp - 2 - 1) / (NN - 2 - 1) * (k - 1)
                                                    End If
                                                Next k
                                                ' The results are for node ii and component j. They
                                                ' are stored one particle point higher than the
                                                ' spline row.
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN - 2
                                                        ' The result for spline point k goes back to
                                                        ' particle point k + 1, which undoes the offset used
                                                        ' when filling P_Thing.
                                                        Part_q_Chi(ii, k + 1, j, 1) = p_Chi(k, 2)
                                                    Next k
                                                End If
                                                ' The second pass splines the derivative slot on the
                                                ' same axis, independently of the values.
                                                For k = 1 To Indexp - 2
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Part_q_Thing(ii, k + 1, j, 2)
                                                Next k
                                                For k = 1 To NN - 2
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = Indexp - 2
                                                    Else
                                                        p_Chi(k, 1) = 1 + (Indexp - 2 - 1) / (NN - 2 - 1) * (k - 1)
                                                    End If
                                                Next k
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN - 2
                                                        Part_q_Chi(ii, k + 1, j, 2) = p_Chi(k, 2)
                                                    Next k
                                                End If
                                            End If

                                            ' cp profiles use the same across-particle splines as
                                            ' q, and only for PartBalV2.
                                            If PartBalV2 Then
                                                For k = 1 To Indexp - 2
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Part_q_thing_sol(ii, k + 1, j, 1)
                                                Next k
                                                For k = 1 To NN - 2
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = Indexp - 2
                                                    Else
                                                        p_Chi(k, 1) = 1 + (Indexp - 2 - 1) / (NN - 2 - 1) * (k - 1)
                                                    End If
                                                Next k
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN - 2
                                                        Part_q_chi_sol(ii, k + 1, j, 1) = p_Chi(k, 2)
                                                    Next k
                                                End If
                                                For k = 1 To Indexp - 2
                                                    P_Thing(k, 1) = k
                                                    P_Thing(k, 2) = Part_q_thing_sol(ii, k + 1, j, 2)
                                                Next k
                                                For k = 1 To NN - 2
                                                    If k = 1 Then
                                                        p_Chi(k, 1) = 1
                                                    ElseIf k = NN Then
                                                        p_Chi(k, 1) = Indexp - 2
                                                    Else
                                                        p_Chi(k, 1) = 1 + (Indexp - 2 - 1) / (NN - 2 - 1) * (k - 1)
                                                    End If
                                                Next k
                                                If CubicSpline(P_Thing, p_Chi) Then
                                                    For k = 1 To NN - 2
                                                        Part_q_chi_sol(ii, k + 1, j, 2) = p_Chi(k, 2)
                                                    Next k
                                                End If
                                            End If
                                        Next ii
                                    Next j

                                    Me.ControlContext.Application.Msg("Changing nodes...")
                                    System.Windows.Forms.Application.DoEvents()
                                    ' As in the Index 1 branch, incremental updates are off only
                                    ' around the count assignment.
                                    Me.ControlContext.DisableIncrementalUpdate()
                                    ' The particle count changes only after all values have been
                                    ' read at Indexp points. The write loop below uses the new
                                    ' count NN.
                                    tempptr.Value = CInt(txtOption(Index).Text)
                                    ' Turned back on before any particle value is written.
                                    Me.ControlContext.EnableIncrementalUpdate()

                                    '***************************  Writes back new values ***************************
                                    Me.ControlContext.Application.Msg("Writing back new values...")
                                    System.Windows.Forms.Application.DoEvents()
                                    ' The axial nodes do not change, so the write loop runs over 1
                                    ' to NN_a.
                                    For k = 1 To NN_a
                                        i = 0
                                        ' i restarts for each node to match the component index
                                        ' used in the spline stage.
                                        For Each Component In Me.ControlContext.Componentlist.Components
                                            i = i + 1
                                            ' Only interior particle points 2 to NN - 1 get
                                            ' remapped values. The two end points get no copied
                                            ' value. Instead their Spec is set to "Free" once per
                                            ' node and component: at j = 2 for point 1, and at j =
                                            ' NN - 1 for point NN. With NN at least 5 these two j
                                            ' values differ, so the If/ElseIf reaches both ends.
                                            For j = 2 To NN - 1
                                                ' The Spec template is q(2, 1, Component), the first
                                                ' interior point of node 1, read after the count has
                                                ' changed.
                                                If FB_Part_Bal Then
                                                    Me.ControlContext.Part_Bal(1).q(j, k, Component).Value("BaseUnits") = Part_q_Chi(k, j, i, 1)
                                                    Me.ControlContext.Part_Bal(1).q(j, k, Component).Spec = Me.ControlContext.Part_Bal(1).q(2, 1, Component).Spec
                                                    Me.ControlContext.Part_Bal(1).q(j, k, Component).Derivative = Part_q_Chi(k, j, i, 2)
                                                    If j = NN - 1 Then
                                                        ' Spec takes the literal string "Free" for the end
                                                        ' point. The value and derivative of that point are
                                                        ' not set here.
                                                        Me.ControlContext.Part_Bal(1).q(NN, k, Component).Spec = "Free"
                                                    ElseIf j = 2 Then
                                                        Me.ControlContext.Part_Bal(1).q(1, k, Component).Spec = "Free"
                                                    End If
                                                End If
                                                '-----------------------------------
                                                If PartBalV2 Then
                                                    ' V2 follows the same steps for q and then for cp,
                                                    ' each with its own template at point 2 of node 1.
                                                    Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Value("BaseUnits") = Part_q_Chi(k, j, i, 1)
                                                    Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Spec = Me.ControlContext.Part_Bal_V2(1).q(2, 1, Component).Spec
                                                    Me.ControlContext.Part_Bal_V2(1).q(j, k, Component).Derivative = Part_q_Chi(k, j, i, 2)
                                                    Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Value("BaseUnits") = Part_q_chi_sol(k, j, i, 1)
                                                    Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Spec = Me.ControlContext.Part_Bal_V2(1).cp(2, 1, Component).Spec
                                                    Me.ControlContext.Part_Bal_V2(1).cp(j, k, Component).Derivative = Part_q_chi_sol(k, j, i, 2)
                                                    If j = NN - 1 Then
                                                        Me.ControlContext.Part_Bal_V2(1).q(NN, k, Component).Spec = "Free"
                                                        Me.ControlContext.Part_Bal_V2(1).cp(NN, k, Component).Spec = "Free"
                                                    ElseIf j = 2 Then
                                                        Me.ControlContext.Part_Bal_V2(1).q(1, k, Component).Spec = "Free"
                                                        Me.ControlContext.Part_Bal_V2(1).cp(1, k, Component).Spec = "Free"
                                                    End If
                                                End If
                                            Next j
                                        Next Component
                                    Next k
                                    ' Cleared after the write loop. The early exits above either
                                    ' return before viewing is set, or leave it to the call that
                                    ' set it.
                                    viewing = False

                                Else
                                    ' Options other than Index 1 and 32 are stored directly once
                                    ' they pass the integer and minimum checks.
                                    tempptr.Value = CInt(txtOption(Index).Text)
                                End If
                            End If

                        Else
                            ' The message reports the same minimum as the check above: 5 for Index
                            ' 1, 29 and 32, and 1 otherwise.
                            MsgBox("The value you have entered" & vbCrLf & "is less than " & CStr(1 + 4 * Math.Abs(CInt(Index = 1 Or Index = 29 Or Index = 32))) & "!" & vbCrLf & vbCrLf & "Previous value restored.", MsgBoxStyle.Exclamation, "Invalid Value")
                            ' Puts the stored value back into the box after an entry below the
                            ' minimum. The stored value itself was never changed.
                            txtOption(Index).Text = tempptr.Value
                        End If
                    Else
                        ' Reached when the text is not numeric or contains a decimal point.
                        MsgBox("The value you have entered" & vbCrLf & "is not numeric or an integer!" & vbCrLf & vbCrLf & "Previous value restored.", MsgBoxStyle.Exclamation, "Invalid Value")
                        ' The stored value was not changed, so showing it again brings the box
                        ' back in line with the unit.
                        txtOption(Index).Text = tempptr.Value
                    End If

                    ' Every Enter outcome that reaches this point marks the key as handled.
                    KeyAscii = 0

            End Select
            ' Setting Handled stops the text box from processing the Escape or Enter character any
            ' further.
            If KeyAscii = 0 Then eventArgs.Handled = True
            ' Drops the reference to the resolved variable on the normal path.
            tempptr = Nothing
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Clearing viewing here means a failed remap does not block later Enter presses. The
            ' cursor is also restored, because the normal reset at the end of the Try block is
            ' skipped when an exception occurs.
            DisplayError("txtOption_KeyPress")
            ' The wait cursor set at the start would otherwise stay on screen after a failure.
            Me.Cursor = Cursors.Default
            ' Clears the dialog reference in case the failure happened while it was held.
            frmTemp = Nothing
            viewing = False
        End Try
    End Sub

End Class
