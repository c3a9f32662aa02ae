Imports Host

''' <summary>The controller, static isotherm and dynamics connector forms, and the global check they run.</summary>
Public Class ControlFormTests

    ' ---------------------------------------------------------------- pCont

    <Fact>
    Public Sub ControllerShowsValuesInUnitsWithDefaultFigures()
        Using h As New Harness()
            h.Open("PCont")
            ' The set point 1.23456789 is shown to six significant figures, 1.23457, in kmol/s.
            Assert.Equal("1.23457", h.Find("_txtOption_3").Text)
            Assert.Equal("kmol/s", h.Find("_lblUOM_3").Text)
            Assert.Equal("Auto", h.Find("_cboOption_0").Text)
            Assert.Equal("Direct", h.Find("_cboOption_1").Text)
            ' Auto with neither clipping nor normalization: minimum and maximum stay off.
            Assert.True(h.Find("_txtOption_3").Enabled)
            Assert.False(h.Find("_txtOption_7").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerModeWritesAutoManAndOptionsWriteTheirVariables()
        Using h As New Harness()
            h.Open("PCont")
            Dim pc As Object = h.Flowsheet.Resolve("PCont")
            ' Manual writes Auto_Man 0 and disables action and set point; Auto writes 1 and
            ' enables action again.
            DirectCast(h.Find("_cboOption_0"), ComboBox).SelectedItem = "Manual"
            Assert.Equal(0, CInt(pc.Auto_Man.Value))
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.False(h.Find("_txtOption_3").Enabled)
            DirectCast(h.Find("_cboOption_0"), ComboBox).SelectedItem = "Auto"
            Assert.Equal(1, CInt(pc.Auto_Man.Value))
            Assert.True(h.Find("_cboOption_1").Enabled)
            DirectCast(h.Find("_cboOption_1"), ComboBox).SelectedItem = "Reverse"
            DirectCast(h.Find("_cboOption_5"), ComboBox).SelectedItem = "Yes"
            Assert.Equal("Reverse", pc.Action.Value)
            Assert.Equal("Yes", pc.Clipping.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerMinimumAndMaximumFollowClippingAndNormalization()
        Using h As New Harness()
            h.Open("PCont")
            ' Minimum and maximum stay enabled while either clipping (_cboOption_5) or
            ' normalization (_cboOption_6) is Yes, and are disabled once both are No.
            DirectCast(h.Find("_cboOption_5"), ComboBox).SelectedItem = "Yes"
            Assert.True(h.Find("_txtOption_7").Enabled)
            Assert.True(h.Find("_txtOption_8").Enabled)
            DirectCast(h.Find("_cboOption_6"), ComboBox).SelectedItem = "Yes"
            DirectCast(h.Find("_cboOption_5"), ComboBox).SelectedItem = "No"
            Assert.True(h.Find("_txtOption_7").Enabled)
            DirectCast(h.Find("_cboOption_6"), ComboBox).SelectedItem = "No"
            Assert.False(h.Find("_txtOption_7").Enabled)
            Assert.False(h.Find("_txtOption_8").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerInManualKeepsActionDisabledPastTheTimer()
        Using h As New Harness()
            ' Auto_Man is 0 before Open; the 600 ms pump checks that nothing that runs in that
            ' time re-enables the action or its label in manual.
            h.Flowsheet.Resolve("PCont.Auto_Man").Value = 0
            h.Open("PCont")
            Harness.Pump(600)
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.False(h.Find("_lblOption_1").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerBoxChecksBoundsAndEscRestores()
        Using h As New Harness()
            h.Open("PCont")
            Dim sp As Object = h.Flowsheet.Resolve("PCont.Set_Point")
            Dim box = DirectCast(h.Find("_txtOption_3"), TextBox)
            ' Leaving the box unedited keeps the value its rounded text stands for.
            Harness.Raise(box, "OnLeave", EventArgs.Empty)
            Assert.Equal(1.23456789, CDbl(sp.Value))
            ' 2.5 is within 0 to 10 and is written; 11 is refused with the bounds message and
            ' "abc" as not numeric, and both refusals restore 2.5.
            Harness.TypeKey(box, "2.5", ChrW(13))
            Assert.Equal(2.5, CDbl(sp.Value))
            h.AnswerNext("OK")
            Harness.TypeKey(box, "11", ChrW(13))
            h.AnswerNext("OK")
            box.Text = "abc"
            ' Setting Text resets Modified to False, so it is set again for Leave to treat "abc"
            ' as an edit rather than an untouched box.
            box.Modified = True
            Harness.Raise(box, "OnLeave", EventArgs.Empty)
            Assert.Equal(2.5, CDbl(sp.Value))
            Assert.Equal("2.5", box.Text)
            ' Escape (27) drops the typed 7 and writes nothing.
            Harness.TypeKey(box, "7", ChrW(27))
            Assert.Equal("2.5", box.Text)
            Assert.Equal(2.5, CDbl(sp.Value))
            h.AssertDialogsAnswered()
            Assert.Equal({"Configure Controller: The Set_Point you have entered is" & vbCrLf & "not within the bounds of:" & vbCrLf & "Lower = 0kmol/s to" & vbCrLf & "Upper = 10kmol/s",
                          "Configure Controller: The Set_Point you have entered is not numeric"}, h.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerMonitorShowsInputsAndEnablesActionByStatus()
        Using h As New Harness()
            h.Open("PCont")
            ' After a pump, the monitor shows the inputs 3.14159 and 0.5; the change of I_Out to
            ' 0.75 appears only after the next pump. Running disables action and Ready enables it
            ' again.
            Harness.Pump(600)
            Assert.Equal("3.14159", h.Find("_txtExternal_3").Text)
            Assert.Equal("0.5", h.Find("_txtExternal_2").Text)
            h.Flowsheet.Resolve("PCont.I_Out").Value = 0.75
            h.Flowsheet.Application.Simulation.Status = "Running"
            Harness.Pump(600)
            Assert.Equal("0.75", h.Find("_txtExternal_2").Text)
            Assert.False(h.Find("_cboOption_1").Enabled)
            h.Flowsheet.Application.Simulation.Status = "Ready"
            Harness.Pump(600)
            Assert.True(h.Find("_cboOption_1").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ControllerResultsAndHelp()
        Using h As New Harness()
            h.Open("PCont")
            ' Results records a view; Help records a message that topic 747 is not installed.
            DirectCast(h.Find("cmdResults"), Button).PerformClick()
            DirectCast(h.Find("cmdHelp"), Button).PerformClick()
            Assert.Equal({"PCont.Results"}, h.Views)
            Assert.Contains("Help topic 747 (adslibref.chm>ref) is not installed.", h.Messages)
        End Using
    End Sub

    ' ---------------------------------------------------------------- Static_Isotherm

    <Fact>
    Public Sub IsothermPhaseEnablesItsFormsAndChoicesWrite()
        Using h As New Harness()
            h.Open("Isotherm")
            Dim iso As Object = h.Flowsheet.Resolve("Isotherm")
            ' On open, _cboOption_1 and _cboOption_2 are enabled and _cboOption_4 is not; Liquid
            ' reverses all three, and Gas (CSS Models) enables _cboOption_2 and _cboOption_3 but
            ' not _cboOption_1.
            Assert.True(h.Find("_cboOption_1").Enabled)
            Assert.True(h.Find("_cboOption_2").Enabled)
            Assert.False(h.Find("_cboOption_4").Enabled)
            DirectCast(h.Find("_cboOption_0"), ComboBox).SelectedItem = "Liquid"
            Assert.Equal("Liquid", iso.Isotherm_Phase.Value)
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.False(h.Find("_cboOption_2").Enabled)
            Assert.True(h.Find("_cboOption_4").Enabled)
            DirectCast(h.Find("_cboOption_4"), ComboBox).SelectedItem = "Freundlich 1"
            Assert.Equal("Freundlich 1", iso.Liquid_Isotherm_Form.Value)
            DirectCast(h.Find("_cboOption_0"), ComboBox).SelectedItem = "Gas (CSS Models)"
            Assert.True(h.Find("_cboOption_3").Enabled)
            Assert.True(h.Find("_cboOption_2").Enabled)
            Assert.False(h.Find("_cboOption_1").Enabled)
            Assert.Empty(h.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub IsothermIonExchangeChoiceWarnsWithoutCounterIon()
        Using h As New Harness()
            ' The Default list has no CounterIon, so two answers are set up: one for choosing IonX
            ' and one for choosing Mass Action. The form still writes the choice and keeps the box
            ' enabled.
            h.Flowsheet.Resolve("Isotherm.Componentlist").Value = "Default"
            h.Open("Isotherm")
            h.AnswerNext("OK")
            DirectCast(h.Find("_cboOption_0"), ComboBox).SelectedItem = "IonX"
            h.AnswerNext("OK")
            DirectCast(h.Find("_cboOption_5"), ComboBox).SelectedItem = "Mass Action"
            h.AssertDialogsAnswered()
            Assert.Equal("Mass Action", h.Flowsheet.Resolve("Isotherm.IonX_Isotherm_Form").Value)
            Assert.True(h.Find("_cboOption_5").Enabled)
            Assert.Equal(2, h.Dialogs.Count)
            Assert.StartsWith("No Counter Ion: There is no component named ""CounterIon"" in" & vbCrLf & "the current component list Default!", h.Dialogs(0))
        End Using
    End Sub

    <Fact>
    Public Sub IsothermOpenedInIonExchangeWarnsOnlyWithoutCounterIon()
        Using h As New Harness()
            ' Opened in IonX with the sample's list, no warning is shown; after switching to
            ' Default, reopening shows exactly one.
            h.Flowsheet.Resolve("Isotherm.Isotherm_Phase").Value = "IonX"
            h.Open("Isotherm")
            Assert.Empty(h.Dialogs)
            h.Flowsheet.Resolve("Isotherm.Componentlist").Value = "Default"
            h.AnswerNext("OK")
            h.Open("Isotherm")
            Assert.StartsWith("No Counter Ion:", h.Dialogs.Single())
        End Using
    End Sub

    <Fact>
    Public Sub IsothermSpecifyResultsAndHelp()
        Using h As New Harness()
            h.Open("Isotherm")
            ' The three buttons are Specify, Results and Help; only the first two record views.
            For Each name In {"_cmdMain_0", "_cmdMain_1", "_cmdMain_2"}
                DirectCast(h.Find(name), Button).PerformClick()
            Next
            Assert.Equal({"Isotherm.Specify", "Isotherm.Results"}, h.Views)
            Assert.Contains("Help topic 694 (adslibref.chm>ref) is not installed.", h.Messages)
        End Using
    End Sub

    ' ---------------------------------------------------------------- AdInConn, AdOutConn

    <Theory>
    <InlineData("DynIn")>
    <InlineData("DynOut")>
    Public Sub ConnectorSwitchesLoadAndWriteGlobals(path As String)
        Using h As New Harness()
            ' The globals are set before Open: Global mode checks and locks the reverse-flow box
            ' and disables Specify.
            Dim g As Object = h.Flowsheet.Global
            g.GlobalPropMode.Value = "Global"
            g.GlobalRFlow.Value = True
            h.Open(path)
            Dim pDriven = DirectCast(h.Find("_chkOpt_0"), CheckBox), rFlow = DirectCast(h.Find("_chkOpt_1"), CheckBox)
            Dim oneBed = DirectCast(h.Find("_chkOpt_2"), CheckBox), specify = DirectCast(h.Find("_cmdMain_0"), Button)
            Assert.Equal("Global", h.Find("_cboOpt_0").Text)
            Assert.True(rFlow.Checked)
            Assert.False(rFlow.Enabled)
            Assert.False(specify.Enabled)
            DirectCast(h.Find("_cboOpt_0"), ComboBox).SelectedItem = "Local"
            ' Each click flips its box: PDriven becomes True, RFlow goes from True to False and
            ' IsSingleBed becomes True, while Local frees RFlow and Specify.
            For Each box In {pDriven, rFlow, oneBed}
                Harness.Raise(box, "OnClick", EventArgs.Empty)
            Next
            Assert.Equal("Local", g.GlobalPropMode.Value)
            Assert.True(g.GlobalPDriven.Value)
            Assert.False(g.GlobalRFlow.Value)
            Assert.True(g.IsSingleBed.Value)
            Assert.True(rFlow.Enabled)
            Assert.True(specify.Enabled)
            ' The sample mixes every phase, so the connector leaves its streams alone.
            Assert.Equal("", h.Flowsheet.Resolve(If(path = "DynIn", "G12.Source_Unit_Type", "G13.Destination_Unit_Type")).Value)
            specify.PerformClick()
            DirectCast(h.Find("_cmdMain_1"), Button).PerformClick()
            Assert.Equal({path & ".Specify"}, h.Views)
            Assert.Contains("Help topic 527 (adsref.chm>ref) is not installed.", h.Messages)
        End Using
    End Sub

    ''' <summary>Feed - DynIn - Bed - DynOut - Product, every unit flagged of one phase (Gas or Liq).</summary>
    Private Shared Function OnePhase(phase As String, Optional openStream As String = "") As HostFlowsheet
        ' Each entry is one line of flowsheet text for FlowsheetFile.Parse; (phase = "Gas") joins
        ' into the line as True or False.
        Dim lines As New List(Of String) From {
            "components Default A B",
            "global Model_Version ""21.0"" param", "global Cyclic False param",
            "global GlobalPropMode ""Local"" valid ""Local|Global"" param",
            "global GlobalPDriven False param", "global GlobalRFlow False param", "global IsSingleBed False param"}
        For Each b In {"DynIn Dynamics_Inlet_Connect Inlet", "Bed unit_bed Bed", "DynOut Dynamics_Outlet_Connect Outlet", "Feed unit_feed Feed", "Product unit_product Product"}
            Dim w = b.Split(" "c)
            lines.AddRange({"block " & w(0) & " " & w(1), "var Model_Type " & w(2) & " param",
                            "var IsGasOnly " & (phase = "Gas") & " param", "var IsLiqOnly " & (phase = "Liq") & " param",
                            "var ADSIMModelTypeG """" param", "var ADSIMModelTypeL """" param"})
        Next
        For Each s In {"S0 Feed DynIn", "S1 DynIn Bed", "S2 Bed DynOut", "S3 DynOut Product"}
            ' An openStream such as "S1 DynIn -" replaces the stream whose name matches its first
            ' word, so that stream ends at "-", which names no block here.
            Dim w = If(openStream.StartsWith(s.Split(" "c)(0) & " "), openStream, s).Split(" "c)
            lines.AddRange({"stream " & w(0) & " unit_connection " & w(1) & " " & w(2), "var Source_Unit_Type """" param", "var Destination_Unit_Type """" param"})
        Next
        Return FlowsheetFile.Parse(lines)
    End Function

    <Theory>
    <InlineData("DynIn", "Gas", "S1", "Source", "Destination")>
    <InlineData("DynOut", "Liq", "S2", "Destination", "Source")>
    Public Sub ConnectorOnShowTakesUnitTypesOfItsStream(path As String, phase As String, stream As String, near As String, far As String)
        Using h As New Harness()
            Dim fs = OnePhase(phase)
            ' The form is opened on this flowsheet instead of the Harness's sample; the pump lets
            ' its show handling run.
            HostWindow.Open(fs, path)
            Harness.Pump()
            ' With DynIn on Gas, S1 gets Source Inlet and Destination Bed and ADSIMModelTypeG Bed.
            ' With DynOut on Liq, S2 gets Destination Outlet and Source Bed and ADSIMModelTypeL
            ' Bed.
            Assert.Equal(If(path = "DynIn", "Inlet", "Outlet"), fs.Resolve(stream & "." & near & "_Unit_Type").Value)
            Assert.Equal("Bed", fs.Resolve(stream & "." & far & "_Unit_Type").Value)
            Assert.Equal("Bed", fs.Resolve(path & ".ADSIMModelType" & phase.Substring(0, 1)).Value)
            Assert.Equal("", fs.Resolve(path & ".ADSIMModelType" & If(phase = "Gas", "L", "G")).Value)
            ' Only the connector's own stream is touched.
            Assert.Equal("", fs.Resolve("S0.Destination_Unit_Type").Value)
            Assert.Equal("", fs.Resolve("S3.Source_Unit_Type").Value)
        End Using
    End Sub

    <Theory>
    <InlineData("DynIn", "S1 DynIn -")>
    <InlineData("DynOut", "S2 - DynOut")>
    Public Sub ConnectorWhoseStreamIsOpenKeepsItsModelType(path As String, stream As String)
        Using h As New Harness()
            Dim fs = OnePhase("Gas", stream)
            ' The preset Bed stays set once the connector's stream has no block at its far end.
            fs.Resolve(path & ".ADSIMModelTypeG").Value = "Bed"
            HostWindow.Open(fs, path)
            Harness.Pump()
            Assert.Equal("Bed", fs.Resolve(path & ".ADSIMModelTypeG").Value)
        End Using
    End Sub

    ' ---------------------------------------------------------------- BaseGlobalCheck

    <Theory>
    <InlineData("Isotherm", "Ions", True)>
    <InlineData("DynIn", "Default", False)>
    <InlineData("DynOut", "Ions", False)>
    Public Sub FormsRunTheGlobalCheckOnShow(path As String, list As String, organizer As Boolean)
        Using h As New Harness()
            ' The Ions list switches Physical_Properties to User Procedures and any other list to
            ' Physical Properties Package; version 20.0 becomes 21.0.
            Dim g As Object = h.Flowsheet.Global
            h.Flowsheet.Componentlist.Value = list
            g.Physical_Properties.Value = If(list = "Ions", "Physical Properties Package", "User Procedures")
            g.Model_Version.Value = "20.0"
            ' Cyclic starts as the opposite of what is expected, and after the check it is True
            ' only when a Cycle_Organizer block (named CO) exists.
            g.Cyclic.Value = Not organizer
            If organizer Then h.Flowsheet.AddBlock("Cycle_Organizer", "CO")
            h.Open(path)
            Assert.Equal(If(list = "Ions", "User Procedures", "Physical Properties Package"), g.Physical_Properties.Value)
            Assert.Equal("21.0", g.Model_Version.Value)
            Assert.Equal(organizer, g.Cyclic.Value)
        End Using
    End Sub

End Class
