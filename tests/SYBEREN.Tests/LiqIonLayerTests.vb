''' <summary>The bed layer forms Liq_Layer and IonX_Layer, opened through FormFarm on LiqBed.Layer(1) and IonBed.Layer(1).</summary>
Public Class LiqIonLayerTests

    Private Const LiqPath As String = "LiqBed.Layer(1)"
    Private Const IonPath As String = "IonBed.Layer(1)"

    ''' <summary>
    ''' Controls on the layer form are looked up by name with the index appended, so index 7 finds
    ''' "_cboOption_7"; the same index can stand for a different option on the Liq form than on the
    ''' Ion form.
    ''' </summary>
    Private Shared Function Combo(h As Harness, index As Integer) As ComboBox
        Return DirectCast(h.Find("_cboOption_" & index), ComboBox)
    End Function

    Private Shared Sub Choose(h As Harness, index As Integer, text As String)
        Harness.Pick(Combo(h, index), text)
    End Sub

    Private Shared Sub ShowTab(h As Harness, index As Integer)
        DirectCast(h.Find("stbOption"), TabControl).SelectedIndex = index
    End Sub

    ''' <summary>
    ''' After the click the harness is pumped for 100 so that whatever the button starts has run
    ''' before the test makes its checks.
    ''' </summary>
    Private Shared Sub Click(h As Harness, index As Integer)
        DirectCast(h.Find("_cmdButtons_" & index), Button).PerformClick()
        Harness.Pump(100)
    End Sub

    ''' <summary>Types text into the node box and presses the key, as the user does.</summary>
    Private Shared Function Nodes(h As Harness, text As String, Optional key As Char = ChrW(13)) As TextBox
        ' Enter (ChrW(13)) is the default key that commits the typed count; passing Escape
        ' (ChrW(27)) instead is how the cancel path is tested.
        Dim box = DirectCast(h.Find("_txtOption_1"), TextBox)
        Harness.TypeKey(box, text, key)
        Harness.Pump(100)
        Return box
    End Function

    <Fact>
    Public Sub OptionsLoadWriteBackAndEnable()
        ' One harness serves both layers, so the combo indexes are read against whichever form was
        ' opened last: kinetic model is combo 7 on Liq but combo 4 on Ion.
        Using h As New Harness()
            h.Open(LiqPath)
            Dim layer As Object = h.Flowsheet.Resolve(LiqPath)
            ' The Liq form is expected to open on "Lumped Resistance" with combo 8 enabled, and
            ' choosing "Equilibrium" must both write through to Kinetic_Model and disable combo 8.
            Assert.Equal("Lumped Resistance", Combo(h, 7).Text)
            Assert.True(Combo(h, 8).Enabled)
            Choose(h, 7, "Equilibrium")
            Assert.Equal("Equilibrium", layer.Kinetic_Model.Value)
            Assert.False(Combo(h, 8).Enabled)
            Assert.False(Combo(h, 15).Enabled)
            ' Combo 15 stays disabled until the energy balance in combo 10 becomes "Non-Isothermal
            ' with Fluid Conduction", which must enable both 15 and 14.
            Choose(h, 10, "Non-Isothermal with Fluid Conduction")
            Assert.True(Combo(h, 15).Enabled)
            Assert.True(Combo(h, 14).Enabled)

            h.Open(IonPath)
            Dim ion As Object = h.Flowsheet.Resolve(IonPath)
            Assert.Equal("Mass Action", Combo(h, 7).Text)
            Choose(h, 4, "Equilibrium")
            Assert.Equal("Equilibrium", ion.Kinetic_Model.Value)
            Assert.False(Combo(h, 5).Enabled)
            Assert.False(Combo(h, 6).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NodeCountRefusesRestoresAndCancels()
        ' Each layer gets a fresh harness, so both start at 10 nodes and their dialog lists start
        ' empty.
        For Each path In {LiqPath, IonPath}
            Using h As New Harness()
                h.Open(path)
                h.AnswerNext("OK")
                ' "12.0" is refused as not an integer and "4" as below the minimum of 5; each
                ' refusal shows a message answered with OK and puts the box back to "10".
                Assert.Equal("10", Nodes(h, "12.0").Text)
                h.AnswerNext("OK")
                Assert.Equal("10", Nodes(h, "4").Text)
                ' Escape with "12" typed restores "10" without any message, which is why only
                ' three dialogs are checked below and the third comes from the Cancel answer.
                Assert.Equal("10", Nodes(h, "12", ChrW(27)).Text)
                h.AnswerNext("Cancel")
                Assert.Equal("10", Nodes(h, "12").Text)
                ' After every refusal and the cancel, the model's Nodes value must still be 10,
                ' not just the text in the box.
                Assert.Equal(10, CInt(h.Flowsheet.Resolve(path & ".Nodes").Value))
                Assert.Contains("is not numeric or an integer", h.Dialogs(0))
                Assert.Contains("is less than 5!", h.Dialogs(1))
                Assert.StartsWith("Node Handling", h.Dialogs(2))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub RefusedNodeCountShowsOneMessageWhileTheBoxHasTheFocus()
        For Each path In {LiqPath, IonPath}
            Using h As New Harness()
                h.Open(path)
                h.Window.Activate()
                h.Find("_txtOption_1").Focus()
                ' The message takes the focus; a second check on that would come unanswered.
                h.AnswerNext("OK")
                ' With the box focused, the single OK answer must be enough: exactly one dialog
                ' may appear for the refused "4".
                Assert.Equal("10", Nodes(h, "4").Text)
                Assert.Equal(1, h.Dialogs.Count)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub NodeCountSameAsNode1InitializesOnLeaving()
        ' Each layer is paired with a component it contains, N2 for Liq and Na for Ion.
        For Each c In {New With {.Path = LiqPath, .Component = "N2"}, New With {.Path = IonPath, .Component = "Na"}}
            Using h As New Harness()
                h.Open(c.Path)
                Dim layer As Object = h.Flowsheet.Resolve(c.Path)
                layer.C(1, c.Component).Value = 0.7
                Dim box = DirectCast(h.Find("_txtOption_1"), TextBox)
                box.Focus()
                ' The text is set without a key press, so the count is applied only when focus
                ' moves to combo 0.
                box.Text = "12"
                h.AnswerNext("Same as node 1")
                Combo(h, 0).Focus()
                Harness.Pump(100)
                ' Answering "Same as node 1" gives new node 12 the 0.7 set on node 1 and must call
                ' Initialize_Unit on the layer.
                Assert.Equal(12, CInt(layer.Nodes.Value))
                Assert.Contains(c.Path & ".Initialize_Unit", h.Calls)
                Assert.Equal(0.7, CDbl(layer.C(12, c.Component).Value))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub NodeCountInterpolateKeepsLinearProfiles()
        Using h As New Harness()
            h.Open(LiqPath)
            Dim layer As Object = h.Flowsheet.Resolve(LiqPath)
            ' C and its derivative run linearly over 10 nodes, while W has only 9 points (i < 10),
            ' so the two profiles are stretched on different grids.
            For i = 1 To 10
                layer.C(i, "N2").Value = CDbl(i)
                layer.C(i, "N2").Derivative = 0.5 * i
                If i < 10 Then layer.W(i, "N2").Value = 2.0 * i
            Next
            layer.C(1, "N2").Spec = "Fixed"
            h.AnswerNext("Interpolate")
            Nodes(h, "19")
            Assert.Equal(19, CInt(layer.Nodes.Value))
            For i = 1 To 19
                ' Going from 10 to 19 nodes, new node i sits at old position 1 + (i - 1) / 2; for
                ' example node 2 maps to 1.5, so C = 1.5 and its derivative 0.75, and node 19 maps
                ' back to 10.
                Dim x = 1 + (i - 1) / 2.0
                Assert.Equal(x, CDbl(layer.C(i, "N2").Value), 9)
                Assert.Equal(0.5 * x, CDbl(layer.C(i, "N2").Derivative), 9)
                ' The "Fixed" spec set on node 1 alone must be carried to every one of the 19 new
                ' nodes.
                Assert.Equal("Fixed", layer.C(i, "N2").Spec)
                ' W's 9 points become 18, so new point i maps to 1 + (i - 1) * 8 / 17; point 18
                ' lands on old point 9, giving W = 18.
                If i < 19 Then Assert.Equal(2 * (1 + (i - 1) * 8 / 17.0), CDbl(layer.W(i, "N2").Value), 9)
            Next
            ' The four progress messages must come in exactly this order.
            Assert.Equal({"Obtaining current values...", "Interpolating new values...", "Changing nodes...", "Writing back new values..."}, h.Messages.ToArray())

            h.Open(IonPath)
            Dim ion As Object = h.Flowsheet.Resolve(IonPath)
            For i = 1 To 10
                ' On Ion, RHOl is indexed by node alone and W covers all 10 nodes, so both
                ' interpolate with the same 1 + (i - 1) / 2 mapping; node 2 gives 1001.5 and 4.5.
                ion.RHOl(i).Value = 1000.0 + i
                ion.W(i, "Na").Value = 3.0 * i
            Next
            h.AnswerNext("Interpolate")
            Nodes(h, "19")
            For i = 1 To 19
                Dim x = 1 + (i - 1) / 2.0
                Assert.Equal(1000 + x, CDbl(ion.RHOl(i).Value), 9)
                Assert.Equal(3 * x, CDbl(ion.W(i, "Na").Value), 9)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsLaunchViewsAndInitializeAfterYes()
        Using h As New Harness()
            h.Open(LiqPath)
            ' Button 2 opens a different Initials view once Film_Model and the energy balance
            ' change, so the two clicks record two different view names.
            Click(h, 2)
            Choose(h, 6, "Fluid")
            Choose(h, 10, "Non-Isothermal without Conduction")
            Click(h, 2)
            Click(h, 1)
            Click(h, 4)
            ' Button 3 asks first; "No" must leave Initialize_Unit uncalled and only "Yes" calls
            ' it.
            h.AnswerNext("No")
            Click(h, 3)
            Assert.DoesNotContain(LiqPath & ".Initialize_Unit", h.Calls)
            h.AnswerNext("Yes")
            Click(h, 3)
            Assert.Contains(LiqPath & ".Initialize_Unit", h.Calls)
            h.Open(IonPath)
            Click(h, 2)
            ' The views are recorded in the order the buttons opened them, so this also checks
            ' that button 1 opens Specify and button 4 opens Results.
            Assert.Equal({LiqPath & ".Initials_CWCR", LiqPath & ".Initials_CWCCRT", LiqPath & ".Specify", LiqPath & ".Results", IonPath & ".Initials"}, h.Views.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenOpenRestoresWhatDiffers()
        ' A unique temporary .ads file is used, and the Finally block deletes it even when an
        ' assertion fails.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ads")
        Try
            Using h As New Harness()
                h.Open(LiqPath)
                Dim layer As Object = h.Flowsheet.Resolve(LiqPath)
                h.AnswerFile(file)
                ' Button 6 saves through the file path answered above; Hb and Film_Model are
                ' changed only after that save.
                Click(h, 6)
                layer.Hb.Value = 2.5
                layer.Film_Model.Value = "Fluid"
                ' The messages are cleared so that only those written by the open are counted: one
                ' "Resolved modified" line for each of the two changed values.
                h.Messages.Clear()
                h.AnswerFile(file)
                Click(h, 5)
                Assert.Equal(1.5, CDbl(layer.Hb.Value))
                Assert.Equal("Solid", Combo(h, 6).Text)
                Assert.Equal(2, h.Messages.Where(Function(m) m.StartsWith("Resolved modified")).Count())
                Assert.Contains("Resolved modified parameter Film_Model is: LiqBed.Layer(1).Film_Model / Value: Solid", h.Messages)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub OpenRefusesOtherPhaseAndMissingComponent()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ads")
        Try
            Using h As New Harness()
                h.Open(IonPath)
                h.AnswerFile(file)
                Click(h, 6)
                ' Switching the component list after saving leaves Na out, so opening the file
                ' must report the missing component.
                h.Flowsheet.Resolve("IonBed.Componentlist").Value = "Default"
                h.AnswerFile(file)
                h.AnswerNext("OK")
                Click(h, 5)
                ' Opening the Ion file on the Liq form must be refused because the file was
                ' written by an ion phase system.
                h.Open(LiqPath)
                h.AnswerFile(file)
                h.AnswerNext("OK")
                Click(h, 5)
                Assert.Contains("does" & vbCrLf & "not contain: Na", h.Dialogs(2))
                Assert.Contains("created by a" & vbCrLf & "ion phase system", h.Dialogs(4))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ProceduresFollowOptions()
        Using h As New Harness()
            h.Open(LiqPath)
            ' The lambda reads the list again on each call, so every check sees the list as it is
            ' after the latest tab change.
            Dim items = Function() DirectCast(h.Find("lstProc"), ListBox).Items.Cast(Of String)().ToArray()
            Choose(h, 7, "User Procedure")
            ShowTab(h, 5)
            Assert.Equal({"pUser_l_Kinetic"}, items())
            ' Changing the global property method alone is not enough; the tab is left and shown
            ' again so that the list is rebuilt with the enthalpy procedure and without the heat
            ' capacity one.
            h.Flowsheet.Resolve("Global.Physical_Properties").Value = "User Procedures"
            ShowTab(h, 0)
            ShowTab(h, 5)
            Assert.Contains("pUser_l_Enthalpy_Mol", items())
            Assert.DoesNotContain("pUser_l_Heat_Capacity_Mol", items())

            h.Open(IonPath)
            Choose(h, 6, "User Procedure")
            Choose(h, 7, "User Procedure")
            ShowTab(h, 4)
            ' On Ion, both options set to "User Procedure" must list the mass transfer procedure
            ' before the isotherm procedure.
            Assert.Equal({"pUser_i_MTC", "pUser_i_Isotherm_C"}, items())
        End Using
    End Sub

    <Fact>
    Public Sub HelpOpensTopicOfFocusedControlOrTab()
        For Each c In {New With {.Path = LiqPath, .Tab = 4, .TabTopic = 291, .Combo = 7, .ComboTopic = 269},
                       New With {.Path = IonPath, .Tab = 3, .TabTopic = 231, .Combo = 4, .ComboTopic = 220}}
            Using h As New Harness()
                h.Open(c.Path)
                ShowTab(h, c.Tab)
                ' The first Help click, with the tab shown, must open the tab's topic; the second,
                ' with a combo focused, must open that combo's topic instead.
                Click(h, 7)
                ShowTab(h, 2)
                Combo(h, c.Combo).Focus()
                Click(h, 7)
                ' A message such as "Help topic 291 ..." splits on spaces so that item 2 is the
                ' topic number.
                Assert.Equal({c.TabTopic, c.ComboTopic}, h.Messages.Where(Function(m) m.StartsWith("Help topic ")).Select(Function(m) CInt(m.Split(" "c)(2))).ToArray())
            End Using
        Next
    End Sub

    <Fact>
    Public Sub LiqTemperatureSpecsFollowEnergyBalance()
        Using h As New Harness()
            Dim layer As Object = h.Flowsheet.Resolve(LiqPath)
            ' The wall energy balance is set before the form opens, so the specs are expected to
            ' be applied when the form loads.
            layer.Wall_EB_Type.Value = "Non-Adiabatic"
            h.Open(LiqPath)
            Assert.Equal("Free", layer.Tl(1).Spec)
            Assert.Equal("Free", layer.Ts(9).Spec)
            Assert.Equal("Initial", layer.Tl(10).Spec)
            Assert.Equal("Initial", layer.Tw(1).Spec)
            ' Choosing "Non-Isothermal without Conduction" must make Tl and Ts "Initial" while
            ' Tw(9) stays "Free" until combo 15 selects "Rigorous".
            Choose(h, 10, "Non-Isothermal without Conduction")
            Assert.Equal("Initial", layer.Tl(1).Spec)
            Assert.Equal("Initial", layer.Ts(9).Spec)
            Assert.Equal("Free", layer.Tw(9).Spec)
            Choose(h, 15, "Rigorous")
            Assert.Equal("Initial", layer.Tw(9).Spec)
        End Using
    End Sub

    <Fact>
    Public Sub CubicSplineRefusesPointsItCannotSpline()
        ' Rows from 1, column 1 x and column 2 y, as the forms fill them.
        Dim target(,) As Double = {{0, 0, 0}, {0, 1.5, 7}}
        ' Row 0 is unused, so the first source has a single point, and the second has x values
        ' going down from 2 to 1; neither can be splined.
        Assert.False(ADSIMShared.General.CubicSpline(New Double(,) {{0, 0, 0}, {0, 1, 2}}, target))
        Assert.False(ADSIMShared.General.CubicSpline(New Double(,) {{0, 0, 0}, {0, 2, 1}, {0, 1, 3}}, target))
        ' After both refusals, the target's y value must still be 7.
        Assert.Equal(7.0, target(1, 2))
    End Sub

    <Fact>
    Public Sub LoadValidValuesSelectsValueIgnoringCase()
        Using h As New Harness()
            Dim variable As Object = h.Flowsheet.Resolve(LiqPath & ".Film_Model")
            ' The stored value is in capitals, so the combo must still select "Fluid" at index 1,
            ' matching without regard to case.
            variable.Value = "FLUID"
            Dim box As New ComboBox()
            ADSIMShared.General.LoadValidValues(box, variable)
            Assert.Equal(1, box.SelectedIndex)
            Assert.Equal("Fluid", box.Text)
        End Using
    End Sub

End Class
