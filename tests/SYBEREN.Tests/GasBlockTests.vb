''' <summary>The gas block forms: valve, pipe, pump, node, buffer, tank/void and heat exchanger.</summary>
Public Class GasBlockTests

    Private Shared Function Combo(h As Harness, index As Integer) As ComboBox
        ' Returns the option combo with the given index from the default window.
        Return DirectCast(h.Find("_cboOption_" & index), ComboBox)
    End Function

    Private Shared Sub Choose(h As Harness, index As Integer, item As String)
        ' Sets SelectedItem directly and does not pump, so any check right after it relies on the
        ' selection handlers running as part of this set.
        Combo(h, index).SelectedItem = item
    End Sub

    Private Shared Function Value(h As Harness, path As String) As Object
        ' Resolves the flowsheet path afresh on each call and returns the variable's current
        ' Value.
        Return h.Flowsheet.Resolve(path).Value
    End Function

    <Theory>
    <InlineData("GasValve", "Gas_Valve", "G1", "G2", "Reversible Flow Setter")>
    <InlineData("GasPipe", "Gas_Pipe", "G4", "G5", "Pipe")>
    <InlineData("GasPump", "Gas_Pump", "G6", "G7", "Compressor")>
    <InlineData("GasNode", "Gas_Node", "G5", "G6", "Node")>
    <InlineData("GasBuffer", "Gas_Buffer", "G10", "G11", "Buffer")>
    <InlineData("GasTankVoid", "Gas_Tank_Void", "G3", "G4", "Tank")>
    <InlineData("GasHeatX", "Gas_HeatX", "G7", "G8", "Heat Exchanger")>
    Public Sub ShowLoadsCombosChecksGlobalsAndTypesStreams(path As String, form As String, inlet As String, outlet As String, modelType As String)
        Using h As New Harness()
            ' The version is set to "1.0" before opening, so the later "21.0" can only have been
            ' written by opening the form.
            h.Flowsheet.Resolve("Global.Model_Version").Value = "1.0"
            Assert.Equal(form, h.Open(path).GetType().Name)
            For Each c In Harness.All(h.EmbeddedForm).OfType(Of ComboBox)()
                ' Each combo's Tag holds a variable name relative to the block. Each combo must
                ' show that variable's value, for example GasValve plus the Tag "Valve_Type" gives
                ' GasValve.Valve_Type.
                Assert.Equal(CStr(Value(h, path & "." & CStr(c.Tag))), c.SelectedItem)
            Next
            Assert.Equal("21.0", Value(h, "Global.Model_Version"))
            ' The form stamps its model type on both streams: the inlet's destination side and the
            ' outlet's source side.
            Assert.Equal(modelType, Value(h, inlet & ".Destination_Unit_Type"))
            Assert.Equal(modelType, Value(h, outlet & ".Source_Unit_Type"))
        End Using
    End Sub

    <Theory>
    <InlineData("GasValve", ".Specify .Results 528")>
    <InlineData("GasPipe", ".Specify .Results 488")>
    <InlineData("GasPump", ".Specify .Report .Results 504")>
    <InlineData("GasNode", ".Results 480")>
    <InlineData("GasBuffer", ".Specify .Initials .Initialize_Unit .Results 449")>
    <InlineData("GasTankVoid", ".Specify .Initials .Initialize_Unit .Results 520")>
    <InlineData("GasHeatX", ".Specify 465")>
    Public Sub ButtonsLaunchViewsInitializeAndOpenHelp(path As String, expected As String)
        Using h As New Harness()
            h.Open(path)
            Dim effects As New List(Of String)
            Dim i = 0
            ' Buttons _cmdMain_0, _cmdMain_1 and so on are clicked in turn until no control with
            ' the next index exists, searching all child controls.
            Do While h.Window.Controls.Find("_cmdMain_" & i, True).Length > 0
                Dim views = h.Views.Count, calls = h.Calls.Count, messages = h.Messages.Count
                DirectCast(h.Find("_cmdMain_" & i), Button).PerformClick()
                ' Each click records at most one effect, checked in this order: a new view, then a
                ' new call, then a new message. A view beats a call made in the same click.
                If h.Views.Count > views Then
                    ' Cutting the path off "GasValve.Specify" leaves ".Specify".
                    effects.Add(h.Views.Last().Substring(path.Length))
                ElseIf h.Calls.Count > calls Then
                    effects.Add(h.Calls.Last().Substring(path.Length))
                ElseIf h.Messages.Count > messages Then
                    ' The third word of "Help topic 528 ..." is "528", so help clicks are recorded
                    ' by topic number alone.
                    effects.Add(h.Messages.Last().Split(" "c)(2))
                End If
                i += 1
            Loop
            ' For GasValve the recorded effects join to ".Specify .Results 528". A button with
            ' none of the three effects adds nothing.
            Assert.Equal(expected, String.Join(" ", effects))
        End Using
    End Sub

    <Fact>
    Public Sub ValveChoicesFollowTheCharacteristicRule()
        Using h As New Harness()
            h.Open("GasValve")
            Choose(h, 1, "Equal Percentage")
            Assert.Equal("Equal Percentage", Value(h, "GasValve.Valve_Type"))
            ' Once an Equal Percentage characteristic is chosen, option 3 is disabled; choosing
            ' Pop enables it again.
            Assert.False(Combo(h, 3).Enabled)
            Choose(h, 1, "Pop")
            Assert.True(Combo(h, 3).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ValveFeedingAnInteractionTakesItsModelType()
        Using h As New Harness()
            ' The interaction's model type is set before opening the valve that feeds it, so
            ' opening is what copies it into the valve and stream G15.
            h.Flowsheet.Resolve("GasInt.Model_Type").Value = "Non-Reversible Delay"
            h.Open("GasValve2")
            Assert.Equal("Non-Reversible Delay", Value(h, "GasValve2.Model_Type"))
            Assert.Equal("Non-Reversible Delay", Value(h, "G15.Source_Unit_Type"))
            Assert.Equal("Non-Reversible Delay", Combo(h, 0).Text)
            ' The model-type combo is locked while the valve takes its model type from the
            ' interaction.
            Assert.False(Combo(h, 0).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DelayValveWithoutInteractionIsToldAndReset()
        Using h As New Harness()
            h.Open("GasValve")
            ' The answer is queued before the choice because the refusal is shown in a modal
            ' dialog while the choice is handled.
            h.AnswerNext("OK")
            Choose(h, 0, "Non-Reversible Delay")
            Assert.Contains("only available when connecting to a gas_interaction", h.Dialogs.Single())
            ' A refused delay is undone everywhere: in the variable, on stream G2 and in the
            ' combo, which stays usable.
            Assert.Equal("Reversible Flow Setter", Value(h, "GasValve.Model_Type"))
            Assert.Equal("Reversible Flow Setter", Value(h, "G2.Source_Unit_Type"))
            Assert.Equal("Reversible Flow Setter", Combo(h, 0).Text)
            Assert.True(Combo(h, 0).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PipeChoicesWriteAndStreamsFollowTheModelType()
        Using h As New Harness()
            h.Open("GasPipe")
            Choose(h, 0, "Pipe with Holdup")
            Choose(h, 1, "Outlet")
            Assert.Equal("Outlet", Value(h, "GasPipe.Density_Assumption"))
            ' Combo 0 sets the model type that both pipe streams carry, while combo 1 writes only
            ' Density_Assumption.
            Assert.Equal("Pipe with Holdup", Value(h, "G4.Destination_Unit_Type"))
            Assert.Equal("Pipe with Holdup", Value(h, "G5.Source_Unit_Type"))
        End Using
    End Sub

    <Fact>
    Public Sub PumpCharacteristicIsChosenAmongThePumps()
        Using h As New Harness()
            h.Open("GasPump")
            ' The characteristic combo lists one entry per pump characteristic, here "1" and "2".
            Assert.Equal({"1", "2"}, Combo(h, 1).Items.Cast(Of String)())
            Choose(h, 1, "2")
            ' CInt accepts the stored value as either text or number, so the check holds either
            ' way.
            Assert.Equal(2, CInt(Value(h, "GasPump.Char_no")))
        End Using
    End Sub

    <Fact>
    Public Sub PumpTypeAndCurveFollowTheEnableRules()
        Using h As New Harness()
            h.Open("GasPump")
            Choose(h, 2, "Constant Efficiency")
            Assert.Equal("Constant Efficiency", Value(h, "GasPump.Performance_Type"))
            Assert.False(Combo(h, 1).Enabled)
            Assert.True(Combo(h, 2).Enabled)
            ' Curve is chosen first so that the later disabling of combo 2 comes from the
            ' Polynomial pump type, not from Constant Efficiency.
            Choose(h, 2, "Curve")
            Choose(h, 0, "Polynomial")
            Assert.Equal("Polynomial", Value(h, "GasPump.Pump_Type"))
            Assert.False(Combo(h, 1).Enabled)
            Assert.False(Combo(h, 2).Enabled)
            Choose(h, 0, "Vacuum Pump")
            Assert.True(Combo(h, 1).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NodeModelTypeReachesEveryConnectedStream()
        Using h As New Harness()
            h.Open("GasNode")
            Choose(h, 0, "Mixer")
            Assert.Equal("Mixer", Value(h, "GasNode.Model_Type"))
            ' The node has two inlets (G5, G12) and two outlets (G6, G13), and each one must carry
            ' the chosen model type.
            For Each s In {"G5", "G12"}
                Assert.Equal("Mixer", Value(h, s & ".Destination_Unit_Type"))
            Next
            For Each s In {"G6", "G13"}
                Assert.Equal("Mixer", Value(h, s & ".Source_Unit_Type"))
            Next
        End Using
    End Sub

    <Theory>
    <InlineData("GasBuffer")>
    <InlineData("GasTankVoid")>
    Public Sub VesselFreesTheLargestFractionAndFollowsTheShapeRule(path As String)
        Using h As New Harness()
            ' O2's fraction is set to 0.6 before opening so that it is the component the form
            ' frees.
            h.Flowsheet.Resolve(path & ".Y(""O2"")").Value = 0.6
            h.Open(path)
            For Each c In {"N2", "O2", "H2O"}
                ' Only O2's mole fraction becomes Free; the others are Initial. Every Mc spec is
                ' Free, compared without regard to case.
                Assert.Equal(If(c = "O2", "Free", "Initial"), h.Flowsheet.Resolve(path & ".Y(""" & c & """)").Spec)
                Assert.Equal("Free", h.Flowsheet.Resolve(path & ".Mc(""" & c & """)").Spec, ignoreCase:=True)
            Next
            Choose(h, 2, "Adiabatic")
            Assert.Equal("Adiabatic", Value(h, path & ".Heat_Effect"))
            ' Adiabatic disables option 3 and Isothermal enables it, for the buffer and the
            ' tank/void alike.
            Assert.False(Combo(h, 3).Enabled)
            Choose(h, 2, "Isothermal")
            Assert.True(Combo(h, 3).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TankVoidStreamsFollowItsModelType()
        Using h As New Harness()
            h.Open("GasTankVoid")
            Choose(h, 0, "Void")
            ' Void as the model type reaches both of the vessel's streams.
            Assert.Equal("Void", Value(h, "G3.Destination_Unit_Type"))
            Assert.Equal("Void", Value(h, "G4.Source_Unit_Type"))
        End Using
    End Sub

End Class
