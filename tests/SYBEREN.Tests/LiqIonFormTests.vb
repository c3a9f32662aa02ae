''' <summary>The liquid and ion-exchange block and stream forms, through FormFarm and the host stand-in.</summary>
Public Class LiqIonFormTests

    ''' <summary>"source|destination" unit types of a stream.</summary>
    Private Shared Function Ends(h As Harness, stream As String) As String
        ' An end with no unit reads as empty through CStr, so a feed's outlet gives the model type
        ' followed by "|".
        Dim s As Object = h.Flowsheet.Resolve(stream)
        Return CStr(s.Source_Unit_Type.Value) & "|" & CStr(s.Destination_Unit_Type.Value)
    End Function

    Private Shared Sub Choose(h As Harness, combo As String, text As String)
        Dim c = CType(h.Find(combo), ComboBox)
        ' FindStringExact matches whole item text; an absent text yields -1, which clears the
        ' selection.
        c.SelectedIndex = c.FindStringExact(text)
    End Sub

    ''' <summary>Clicks the enabled buttons but Define, which must be those named; each opens "path.text", Help the topic.</summary>
    Private Shared Sub ClickButtons(h As Harness, path As String, buttons As String, helpId As Integer)
        ' Define buttons are left out. Both lists are sorted, so the order of the buttons on the
        ' form does not matter.
        Dim enabled = Harness.All(h.EmbeddedForm).OfType(Of Button)().Where(Function(b) b.Enabled AndAlso Not b.Text.StartsWith("Define")).ToList()
        Assert.Equal(buttons.Split(" "c).OrderBy(Function(t) t), enabled.Select(Function(b) b.Text).OrderBy(Function(t) t))
        For Each b In enabled
            b.PerformClick()
            If b.Text = "Help" Then
                ' The space after the number keeps, for example, topic 62 from matching 627.
                Assert.StartsWith("Help topic " & helpId & " ", h.Messages.Last())
            Else
                ' Each other button must launch the view named by the block path and the button
                ' text.
                Assert.Equal(path & "." & b.Text, h.Views.Last())
            End If
        Next
    End Sub

    <Theory>
    <InlineData("LiqFeed", "Liq_FeedProd", "", "L1", "Specify Results Help", 627)>
    <InlineData("LiqFDist", "Liq_FDist", "L1", "L2", "Specify Results Help", 635)>
    <InlineData("LiqPDist", "Liq_PDist", "L3", "L4", "Specify Results Help", 657)>
    <InlineData("LiqValve", "Liq_Valve", "L4", "L5", "Specify Results Help", 687)>
    <InlineData("LiqTank", "Liq_Tank", "L5", "L6", "Specify Initials Results Help", 679)>
    <InlineData("LiqSplit", "Liq_Split", "L6", "L7 L11", "Specify Results Help", 672)>
    <InlineData("LiqMix", "Liq_Mix", "L7 L11", "L8", "Results Help", 650)>
    <InlineData("LiqHeatX", "Liq_HeatX", "L8", "L9", "Specify Help", 800)>
    <InlineData("LiqInt", "Liq_Int", "L9", "L10", "Specify Results Help", 642)>
    <InlineData("LiqProduct", "Liq_FeedProd", "L10", "", "Specify Results Help", 664)>
    <InlineData("IonFeed", "IonX_FeedProd", "", "I1", "Specify Results Help", 544)>
    <InlineData("IonFDist", "IonX_FDist", "I1", "I2", "Specify Results Help", 552)>
    <InlineData("IonPDist", "IonX_PDist", "I3", "I4", "Specify Results Help", 589)>
    <InlineData("IonValve", "IonX_Valve", "I4", "I5", "Specify Results Help", 611)>
    <InlineData("IonSplit", "IonX_Split", "I5", "I6 I11", "Specify Results Help", 604)>
    <InlineData("IonMixMulti", "IonX_Mix", "I6 I11", "I7", "Results Help", 568)>
    <InlineData("IonMix2", "IonX_Mix", "I7", "I8", "Specify Results Help", 575)>
    <InlineData("IonMix3", "IonX_Mix", "I8", "I9", "Specify Results Help", 582)>
    <InlineData("IonInt", "IonX_Int", "I9", "I10", "Specify Results Help", 560)>
    <InlineData("IonProduct", "IonX_FeedProd", "I10", "", "Specify Results Help", 597)>
    Public Sub BlockFormGivesItsStreamsItsModelTypeAndLaunchesViews(block As String, form As String, inlets As String, outlets As String, buttons As String, helpId As Integer)
        Using h As New Harness()
            ' The model type is read before Open. Opening the form must copy it into each stream:
            ' inlets get "|model", outlets "model|".
            Dim model = CStr(h.Flowsheet.Resolve(block & ".Model_Type").Value)
            Assert.Equal(form, h.Open(block).GetType().Name)
            ' RemoveEmptyEntries turns the empty list of a feed or product into no streams at all.
            For Each s In inlets.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                Assert.Equal("|" & model, Ends(h, s))
            Next
            For Each s In outlets.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                Assert.Equal(model & "|", Ends(h, s))
            Next
            ClickButtons(h, block, buttons, helpId)
        End Using
    End Sub

    <Fact>
    Public Sub LiqValveStopActionFollowsModelTypeWhichUpdatesStreams()
        Using h As New Harness()
            h.Open("LiqValve")
            Dim stopAction = h.Find("_cboOption_2")
            Assert.Equal("Reversible", h.Find("_cboOption_0").Text)
            Assert.True(stopAction.Enabled)
            ' Valve_Type is written as soon as its combo changes.
            Choose(h, "_cboOption_1", "Yes")
            Assert.Equal("Yes", h.Flowsheet.Resolve("LiqValve.Valve_Type").Value)
            ' Non-Reversible must reach both valve streams and disable the stop action combo.
            Choose(h, "_cboOption_0", "Non-Reversible")
            Assert.Equal("Non-Reversible", h.Flowsheet.Resolve("LiqValve.Model_Type").Value)
            Assert.Equal("|Non-Reversible", Ends(h, "L4"))
            Assert.Equal("Non-Reversible|", Ends(h, "L5"))
            Assert.False(stopAction.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LiqTankModelTypeUpdatesStreams()
        Using h As New Harness()
            h.Open("LiqTank")
            Assert.Equal("Tank", h.Find("_cboOption_0").Text)
            ' Void must reach both the tank's inlet L5 and its outlet L6.
            Choose(h, "_cboOption_0", "Void")
            Assert.Equal("Void", h.Flowsheet.Resolve("LiqTank.Model_Type").Value)
            Assert.Equal("|Void", Ends(h, "L5"))
            Assert.Equal("Void|", Ends(h, "L6"))
        End Using
    End Sub

    <Theory>
    <InlineData("LiqFeed", "L1", "Non-Reversible|")>
    <InlineData("IonProduct", "I10", "|Non-Reversible")>
    Public Sub FeedProdModelTypeUpdatesItsStreamAndReportingEnablesReport(block As String, stream As String, expected As String)
        Using h As New Harness()
            h.Open(block)
            Dim report = h.Find("_cmdMain_1")
            ' Report stays disabled until Global.Reporting is True.
            Assert.False(report.Enabled)
            Choose(h, "cboModelType", "Non-Reversible")
            Assert.Equal("Non-Reversible", h.Flowsheet.Resolve(block & ".Model_Type").Value)
            ' A feed writes the model on its stream's source side; a product writes it on the
            ' destination side.
            Assert.Equal(expected, Ends(h, stream))
            Choose(h, "cboReporting", "True")
            Assert.Equal(True, h.Flowsheet.Resolve("Global.Reporting").Value)
            Assert.True(report.Enabled)
            CType(report, Button).PerformClick()
            Assert.Equal(block & ".Report", h.Views.Last())
        End Using
    End Sub

    <Fact>
    Public Sub DefineInteractionsOpensTheCycleOrganizerAddingItWhenThereIsNone()
        Using h As New Harness()
            h.Open("LiqInt")
            Dim define = CType(h.Find("_cmdMain_0"), Button)
            ' Two clicks must add only one organizer block; the second reuses it, and both open
            ' Define.
            define.PerformClick()
            define.PerformClick()
            Assert.Equal({"AddBlock Cycle_Organizer Cycle_Organizer"}, h.Calls.Where(Function(c) c.StartsWith("AddBlock")))
            Assert.Equal({"Cycle_Organizer.Define", "Cycle_Organizer.Define"}, h.Views)
        End Using
        Using h As New Harness()
            ' A p_control block already holds the name Cycle_Organizer, so the organizer is added
            ' as Cycle_Organizer_ and its Define view is opened.
            h.Flowsheet.AddBlock("p_control", "Cycle_Organizer")
            h.Open("IonInt")
            CType(h.Find("_cmdMain_0"), Button).PerformClick()
            Assert.Contains("AddBlock Cycle_Organizer Cycle_Organizer_", h.Calls)
            Assert.Equal("Cycle_Organizer_.Define", h.Views.Last())
        End Using
    End Sub

    <Fact>
    Public Sub LiqConnectTakesUnitTypesFromLiquidBlocksWithOptionsRefreshAndButtons()
        Using h As New Harness()
            Assert.Equal("Liq_Connect", h.Open("L1").GetType().Name)
            ' L1 gets its ends from LiqFeed and LiqFDist, and the unit type combos are disabled.
            Assert.Equal("Reversible|Distributor", Ends(h, "L1"))
            Assert.Equal("Reversible", h.Find("_cboOption_0").Text)
            Assert.False(h.Find("_cboOption_0").Enabled)
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.False(h.Find("_cmdMain_0").Enabled)
            Choose(h, "_cboOption_2", "Yes")
            Assert.Equal("Yes", h.Flowsheet.Resolve("L1.Apply_Pressure_Change").Value)
            ClickButtons(h, "L1", "Specify Results Help", 302)
            ' Changed elsewhere: the form reloads on its timer.
            h.Flowsheet.Resolve("L1.Apply_Flow_Multiply").Value = "Yes"
            ' Two seconds of pumping let the form's timer reload the options.
            Harness.Pump(2000)
            Assert.Equal("Yes", h.Find("_cboOption_3").Text)
            ' The reload must leave the stream ends as the blocks set them.
            Assert.Equal("Reversible|Distributor", Ends(h, "L1"))
        End Using
        Using h As New Harness()
            Assert.Equal("IonX_Connect", h.Open("I9").GetType().Name)
            ' An ion stream takes its ends from the mixer and the interaction block the same way.
            Assert.Equal("Mixer|Interaction", Ends(h, "I9"))
            Assert.Equal("Interaction", h.Find("_cboOption_1").Text)
            Assert.False(h.Find("_cboOption_1").Enabled)
        End Using
    End Sub

End Class
