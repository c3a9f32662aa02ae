''' <summary>Gas_FeedProd, Gas_Int, Gas_Ramp and Gas_Connect through FormFarm on the sample flowsheet.</summary>
Public Class GasFlowTests

    Private Shared Sub Choose(h As Harness, combo As String, text As String)
        ' Picks the item by its text, then pumps so that the handlers and any refresh have run
        ' before the next check.
        Harness.Pick(h.Find(combo), text)
        Harness.Pump()
    End Sub

    Private Shared Sub Click(h As Harness, button As String)
        ' Clicks the named button and pumps, so any view, call, message or dialog it causes is
        ' recorded before the next check.
        DirectCast(h.Find(button), Button).PerformClick()
        Harness.Pump()
    End Sub

    Private Shared Function Value(h As Harness, path As String) As Object
        ' The flowsheet is held as Object, so Resolve and Value are bound late, at run time.
        Dim fs As Object = h.Flowsheet
        Return fs.Resolve(path).Value
    End Function

    Private Shared Sub SetValue(h As Harness, path As String, v As Object)
        Dim fs As Object = h.Flowsheet
        fs.Resolve(path).Value = v
    End Sub

    ' ---------- Gas_FeedProd ----------

    <Fact>
    Public Sub FeedShowsItsVariablesStampsItsStreamAndSwitchesReporting()
        Using h As New Harness()
            ' The version starts at "20.0", so the later "21.0" shows the form stamped it when
            ' opened.
            SetValue(h, "Global.Model_Version", "20.0")
            Assert.Equal("Gas_FeedProd", h.Open("GasFeed").GetType().Name)
            ' The sorted combo shows the variable's own value, not the first item.
            Assert.Equal("Reversible", h.Find("cboModelType").Text)
            Assert.Equal("Reversible", Value(h, "GasFeed.Model_Type"))
            Assert.Equal("Mole", h.Find("cboFlowBaseUnitType").Text)
            Assert.Equal("Reversible", Value(h, "G1.Source_Unit_Type"))
            Assert.Equal("21.0", Value(h, "Global.Model_Version"))
            ' The Report button stays disabled until global reporting is switched on.
            Assert.False(h.Find("_cmdMain_1").Enabled)
            Choose(h, "cboReporting", "True")
            Assert.Equal(True, Value(h, "Global.Reporting"))
            Click(h, "_cmdMain_1")
            Click(h, "_cmdMain_2")
            Click(h, "_cmdMain_3")
            ' The Report and Results buttons each open a view. The help button adds only a
            ' message, which is why two views are recorded.
            Assert.Equal({"GasFeed.Report", "GasFeed.Results"}, h.Views)
            Assert.Contains("Help topic 457 ", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ProductModelTypeGoesToItsInletStream()
        Using h As New Harness()
            h.Open("GasProduct")
            ' The product's model type goes to the destination side of its inlet stream G11, both
            ' on opening and after a change.
            Assert.Equal("Reversible", Value(h, "G11.Destination_Unit_Type"))
            Choose(h, "cboModelType", "Non-Reversible")
            Assert.Equal("Non-Reversible", Value(h, "GasProduct.Model_Type"))
            Assert.Equal("Non-Reversible", Value(h, "G11.Destination_Unit_Type"))
            Click(h, "_cmdMain_3")
            Assert.Contains("Help topic 496 ", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub SpecifyOpensOnMoleBasisElseSpecifyMWithTheProcedureMessage()
        Using h As New Harness()
            h.Open("GasFeed")
            ' Three clicks: on a mole basis Specify opens; on a Mass basis Specify_m opens; with
            ' user procedures as the physical properties Specify_m opens again together with the
            ' procedure message.
            Click(h, "_cmdMain_0")
            Choose(h, "cboFlowBaseUnitType", "Mass")
            Assert.Equal("Mass", Value(h, "GasFeed.FlowBaseUnitType"))
            Click(h, "_cmdMain_0")
            SetValue(h, "Global.Physical_Properties", "User Procedures")
            Click(h, "_cmdMain_0")
            Assert.Equal({"GasFeed.Specify", "GasFeed.Specify_m", "GasFeed.Specify_m"}, h.Views)
            ' The message naming pUser_g_Mole_Weights appears once, and only on the third click.
            ' It is second to last, so one more message follows it.
            Assert.Single(h.Messages, Function(m) m.Contains("pUser_g_Mole_Weights"))
            Assert.Contains("pUser_g_Mole_Weights", h.Messages(h.Messages.Count - 2))
        End Using
    End Sub

    ' ---------- Gas_Int ----------

    <Fact>
    Public Sub InteractionOptionsFollowTheirRule()
        Using h As New Harness()
            SetValue(h, "Global.Model_Version", "20.0")
            Assert.Equal("Gas_Int", h.Open("GasInt").GetType().Name)
            Assert.Equal("21.0", Value(h, "Global.Model_Version"))
            ' Opening the interaction sets its inlet G9's destination type and outlet G10's source
            ' type to Reversible Flow Setter.
            Assert.Equal("Reversible Flow Setter", Value(h, "G9.Destination_Unit_Type"))
            Assert.Equal("Reversible Flow Setter", Value(h, "G10.Source_Unit_Type"))
            Assert.Equal("v10x", h.Find("_cboOpt_0").Text)
            Assert.True(h.Find("_cboOpt_0").Enabled)
            Choose(h, "_cboOpt_0", "Ramps")
            Assert.Equal("Ramps", Value(h, "GasInt.Delay_Behaviour"))
            ' Turning FIFO off stores a Boolean False and disables the delay-behaviour combo
            ' chosen just before.
            Choose(h, "_cboOpt_1", "False")
            Assert.Equal(False, Value(h, "GasInt.FIFO_Interaction"))
            Assert.False(h.Find("_cboOpt_0").Enabled)
            Click(h, "_cmdMain_1")
            Click(h, "_cmdMain_2")
            ' Buttons 1 to 3 open Specify, open Results and show help topic 472, in that order.
            Click(h, "_cmdMain_3")
            Assert.Equal({"GasInt.Specify", "GasInt.Results"}, h.Views)
            Assert.Contains("Help topic 472 ", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub DefineInteractionsAddsTheCycleOrganizerOnce()
        Using h As New Harness()
            h.Open("GasInt")
            ' Two clicks open the Define view twice but add the Cycle_Organizer block only on the
            ' first.
            Click(h, "_cmdMain_0")
            Click(h, "_cmdMain_0")
            Assert.Single(h.Calls, Function(c) c.StartsWith("AddBlock"))
            Assert.Contains("AddBlock Cycle_Organizer Cycle_Organizer", h.Calls)
            Assert.Equal({"Cycle_Organizer.Define", "Cycle_Organizer.Define"}, h.Views)
        End Using
    End Sub

    <Fact>
    Public Sub InteractionNotionalVolumeIsTheBedsOverTheTrains()
        Using h As New Harness()
            h.Open("GasInt")
            ' The input is cancelled, so Notional_Volume keeps its starting 1.0.
            h.AnswerInput("", "Cancel")
            Click(h, "_cmdMain_4")
            Assert.Equal(1.0, Value(h, "GasInt.Notional_Volume"))
            ' Zero trains give no volume.
            h.AnswerInput("0")
            Click(h, "_cmdMain_4")
            Assert.Equal(1.0, Value(h, "GasInt.Notional_Volume"))
            ' GasBed: 2 layers of 0.7 * 2 m * pi/4 m2; GasBed2: 0.75 * 1 m * pi m2; over 2 trains.
            h.AnswerInput("2")
            ' The queued OK answers the dialog that reports the estimate.
            h.AnswerNext("OK")
            Click(h, "_cmdMain_4")
            Assert.Equal(0.725 * Math.PI, CDbl(Value(h, "GasInt.Notional_Volume")), 9)
            Assert.Contains("Estimate Notional Volume: The estimated notional volume", h.Dialogs.Last())
        End Using
    End Sub

    ' ---------- Gas_Ramp ----------

    <Fact>
    Public Sub RampBeforeAnInteractionIsADelayOfItsModelType()
        Using h As New Harness()
            ' The interaction downstream is a delay, so the ramp in front of it becomes a Delay
            ' unit with the same model type.
            SetValue(h, "GasInt.Model_Type", "Non-Reversible Delay")
            SetValue(h, "Global.Model_Version", "20.0")
            Assert.Equal("Gas_Ramp", h.Open("GasRamp").GetType().Name)
            Assert.Equal("21.0", Value(h, "Global.Model_Version"))
            Assert.Equal("Delay", Value(h, "GasRamp.Unit_Location"))
            Assert.Equal("Non-Reversible Delay", Value(h, "GasRamp.Model_Type"))
            Assert.Equal("Non-Reversible Delay", Value(h, "G8.Destination_Unit_Type"))
            Assert.Equal("Non-Reversible Delay", Value(h, "G9.Source_Unit_Type"))
            ' Both the model type and the location are fixed by the flowsheet, so both combos are
            ' locked; the estimate button stays enabled for a delay.
            Assert.False(h.Find("_cboOption_0").Enabled)
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.True(h.Find("_cmdMain_3").Enabled)
            Choose(h, "_cboOption_2", "Yes")
            Assert.Equal("Yes", Value(h, "GasRamp.Stop_Action"))
            Click(h, "_cmdMain_0")
            Click(h, "_cmdMain_1")
            Click(h, "_cmdMain_2")
            ' Buttons 0 to 2 open Specify, open Results and show help topic 512.
            Assert.Equal({"GasRamp.Specify", "GasRamp.Results"}, h.Views)
            Assert.Contains("Help topic 512 ", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub RampBeforeTheProductOrUnconnectedLeavesTheDelay()
        Using h As New Harness()
            ' The answer is queued before Open because the warning is raised while the form loads.
            h.AnswerNext("OK")
            h.Open("GasRamp2")
            Assert.Contains("Switching back to Reversible Flow Setter", h.Dialogs.Single())
            Assert.Equal("Product", Value(h, "GasRamp2.Unit_Location"))
            Assert.Equal("Reversible Flow Setter", Value(h, "G14.Source_Unit_Type"))
            ' Next to the product, the ramp is fixed at Product and its location combo is locked.
            Assert.False(h.Find("_cboOption_1").Enabled)
            ' Connected to none of feed, product or interaction: a delay falls back to the product.
            h.AnswerNext("OK")
            ' The same harness opens GasRamp3, which replaces GasRamp2's form.
            h.Open("GasRamp3")
            Assert.Contains("Please correct the flowsheet!", h.Dialogs.Last())
            Assert.Equal("Product", Value(h, "GasRamp3.Unit_Location"))
            Assert.True(h.Find("_cboOption_1").Enabled)
            ' Left at Product, the ramp has the estimate button disabled.
            Assert.False(h.Find("_cmdMain_3").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RampRefusedDelayShowsProductWithEstimateDisabled()
        Using h As New Harness()
            h.AnswerNext("OK")
            h.Open("GasRamp3")
            Choose(h, "_cboOption_1", "Delay")
            ' The Delay choice is refused, and both the variable and the combo go back to Product.
            Assert.Equal("Product", Value(h, "GasRamp3.Unit_Location"))
            Assert.Equal("Product", h.Find("_cboOption_1").Text)
            Assert.False(h.Find("_cmdMain_3").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RampNotionalVolumeAsksAgainUntilAWholeNumber()
        Using h As New Harness()
            h.Open("GasRamp")
            ' The answers are queued in the order asked: 2.5, then "two", then 2, each refusal
            ' followed by an OK for its complaint.
            h.AnswerInput("2.5")
            h.AnswerNext("OK")
            h.AnswerInput("two")
            h.AnswerNext("OK")
            h.AnswerInput("2")
            h.AnswerNext("OK")
            Click(h, "_cmdMain_3")
            ' Each complaint directly follows the input it refuses, so "not an integer" and "not
            ' numeric" are the second and fourth dialogs.
            Assert.Contains("not an integer", h.Dialogs(1))
            Assert.Contains("not numeric", h.Dialogs(3))
            ' The whole-number answer 2 gives the same 0.725π as the interaction's estimate with 2
            ' trains.
            Assert.Equal(0.725 * Math.PI, CDbl(Value(h, "GasRamp.Notional_Volume")), 9)
        End Using
    End Sub

    ' ---------- Gas_Connect ----------

    <Fact>
    Public Sub ConnectionTakesFlowTypesFromItsBlocksAndAppliesOptions()
        Using h As New Harness()
            SetValue(h, "Global.Model_Version", "20.0")
            Assert.Equal("Gas_Connect", h.Open("G8").GetType().Name)
            Assert.Equal("21.0", Value(h, "Global.Model_Version"))
            ' G8 leaves GasHeatX, so its source type and option 0 show Heat Exchanger. Its
            ' destination type follows the ramp's model type.
            Assert.Equal("Heat Exchanger", h.Find("_cboOption_0").Text)
            Assert.Equal("Heat Exchanger", Value(h, "G8.Source_Unit_Type"))
            Assert.Equal(Value(h, "GasRamp.Model_Type"), Value(h, "G8.Destination_Unit_Type"))
            Assert.False(h.Find("_cboOption_0").Enabled)
            Assert.False(h.Find("_cboOption_1").Enabled)
            ' Specify is disabled until pressure change is applied; choosing Yes enables it.
            Assert.False(h.Find("_cmdMain_0").Enabled)
            Assert.False(h.Find("_cmdMain_3").Enabled)
            Choose(h, "_cboOption_2", "Yes")
            Assert.Equal("Yes", Value(h, "G8.Apply_Pressure_Change"))
            Assert.True(h.Find("_cmdMain_0").Enabled)
            Click(h, "_cmdMain_0")
            Click(h, "_cmdMain_1")
            Click(h, "_cmdMain_2")
            ' Buttons 0 to 2 open Specify, open Results and show help topic 302.
            Assert.Equal({"G8.Specify", "G8.Results"}, h.Views)
            Assert.Contains("Help topic 302 ", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionToTheHierarchyHasNoOptions()
        Using h As New Harness()
            h.Open("G12")
            Assert.Equal("Hierarchy", Value(h, "G12.Source_Unit_Type"))
            ' G12 comes from the hierarchy, yet option 2 stays enabled.
            Assert.True(h.Find("_cboOption_2").Enabled)
            h.Open("G13")
            Assert.Equal("Hierarchy", Value(h, "G13.Destination_Unit_Type"))
            ' G13 goes to the hierarchy, and options 2 and 3 are both disabled.
            Assert.False(h.Find("_cboOption_2").Enabled)
            Assert.False(h.Find("_cboOption_3").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionRefreshesWithinASecondOfAChange()
        Using h As New Harness()
            h.Open("G8")
            ' A list opened and closed without a new choice stops the refresh only while it is open.
            Harness.Raise(h.Find("_cboOption_3"), "OnDropDown", EventArgs.Empty)
            Harness.Raise(h.Find("_cboOption_3"), "OnDropDownClosed", EventArgs.Empty)
            ' Both values are changed behind the form's back, so only the form's own refresh can
            ' bring them onto it.
            SetValue(h, "Global.Reporting", True)
            SetValue(h, "G8.Apply_Flow_Multiply", "Yes")
            ' Pumping for 1500 outlasts the one-second refresh.
            Harness.Pump(1500)
            Assert.Equal("Yes", h.Find("_cboOption_3").Text)
            Assert.True(h.Find("_cmdMain_0").Enabled)
            Click(h, "_cmdMain_3")
            ' Reporting is now on, so button 3 opens the Report view.
            Assert.Equal({"G8.Report"}, h.Views)
        End Using
    End Sub

End Class
