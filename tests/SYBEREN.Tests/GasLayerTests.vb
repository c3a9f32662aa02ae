''' <summary>Gas_Layer on the sample's GasBed.Layer(1), through FormFarm and the host stand-in.</summary>
Public Class GasLayerTests

    ''' <summary>
    ''' Path of the sample flowsheet's gas layer. Every test here opens it and prefixes it to
    ''' variable names such as ".Nodes" or ".Kg_Type".
    ''' </summary>
    Private Const Layer As String = "GasBed.Layer(1)"

    Private Shared Sub Click(h As Harness, name As String)
        ' Find throws when no control has this name, so a renamed button fails the test here
        ' rather than being skipped.
        DirectCast(h.Find(name), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub OptionsLoadWriteBackAndFollowTheEnableRules()
        Using h As New Harness()
            Dim fs As Object = h.Flowsheet
            ' Cyclic and 2-D are set before Open so that the form reads them while loading; the
            ' enable checks below depend on both.
            fs.Resolve("Global.Cyclic").Value = True
            fs.Resolve("GasBed.Dimension").Value = "2-D"
            h.Open(Layer)
            ' Kg_Type's combo is sorted: it still shows, and keeps, the layer's value.
            Assert.Equal("Constant", h.Find("_cboOption_17").Text)
            Assert.Equal("Constant", fs.Resolve(Layer & ".Kg_Type").Value)
            Assert.Equal("Lumped Resistance", h.Find("_cboOption_6").Text)
            Assert.True(h.Find("_cboOption_10").Enabled)       ' lumped, constant MTC, cyclic flowsheet
            Assert.True(h.Find("_txtOption_29").Enabled)       ' 2-D vertical bed: radial nodes...
            Assert.False(h.Find("_cboOption_3").Enabled)       ' ...instead of the material balance

            ' Picking Particle MB must write through to Kinetic_Model at once and flip the enable
            ' states. _txtOption_32 opens, while _cboOption_5 and _cboOption_10 close.
            Harness.Pick(h.Find("_cboOption_6"), "Particle MB")
            Assert.Equal("Particle MB", fs.Resolve(Layer & ".Kinetic_Model").Value)
            Assert.True(h.Find("_txtOption_32").Enabled)
            Assert.False(h.Find("_cboOption_5").Enabled)
            Assert.False(h.Find("_cboOption_10").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NodesInterpolateMovesEveryProfileOntoTheNewGrid()
        Using h As New Harness()
            Dim L As Object = h.Flowsheet.Resolve(Layer)
            ' Each profile is linear in the node index (Y = 0.1k, Vg = 2k, derivative = -k), so
            ' interpolated values can be checked exactly.
            For k = 1 To 10
                L.Y(k, "O2").Value = 0.1 * k
                L.Vg(k).Value = 2.0 * k
                L.Material_Balance("O2").C(1).X(k).Derivative = -k
            Next
            h.Open(Layer)
            ' The answer is armed before the key press because Enter in the node box raises the
            ' node dialog, and the harness clicks Interpolate on it.
            h.AnswerNext("Interpolate")
            Harness.TypeKey(h.Find("_txtOption_1"), "19", ChrW(13))

            Assert.Equal(19, CInt(L.Nodes.Value))
            ' New node p lies at old node (p + 1) / 2: a linear profile stays linear.
            For p = 1 To 19
                ' With 10 old and 19 new nodes, p = 1 gives x = 1 and p = 19 gives x = 10, so the
                ' ends stay put. p = 2 gives x = 1.5, halfway between old nodes 1 and 2, where Y
                ' must be 0.15.
                Dim x = (p + 1) / 2
                Assert.Equal(0.1 * x, CDbl(L.Y(p, "O2").Value), 9)
                Assert.Equal(2 * x, CDbl(L.Vg(p).Value), 9)
                Assert.Equal(-x, CDbl(L.Material_Balance("O2").C(1).X(p).Derivative), 9)
                ' Interpolated values are written back with the spec "initial", not left as they
                ' were.
                Assert.Equal("initial", L.Y(p, "O2").Spec)
            Next
            ' Exactly these four progress lines, in this order, show the remap ran as one pass.
            Assert.Equal({"Obtaining current values...", "Interpolating new values...", "Changing nodes...", "Writing back new values..."}, h.Messages.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub NodesSameAsNodeOneOnLeavingTheBoxCancelAndEscRestore()
        Using h As New Harness()
            Dim fs As Object = h.Flowsheet
            h.Open(Layer)
            Dim nodes = h.Find("_txtOption_1")
            ' The window is activated first so that the box can take the focus, which the next
            ' assertion checks.
            h.Window.Activate()
            Assert.True(nodes.Focus())
            ' The text is set with no key press, so only leaving the box can commit it.
            nodes.Text = "12"
            h.AnswerNext("Same as node 1")
            h.Find("_cboOption_0").Focus()
            ' Pumping lets the focus change run and lets the harness timer answer the dialog
            ' before the asserts.
            Harness.Pump(100)
            Assert.Equal(12, CInt(fs.Resolve(Layer & ".Nodes").Value))
            ' Same as node 1 both stores the count and asks the host to initialize the layer.
            Assert.Contains(Layer & ".Initialize_Unit", h.Calls)

            ' Cancel on the dialog raised by Enter puts the stored 12 back in the box.
            h.AnswerNext("Cancel")
            Harness.TypeKey(nodes, "15", ChrW(13))
            Assert.Equal("12", nodes.Text)
            ' Esc (character 27) discards the typed 7 with no dialog, so no answer is armed for
            ' it.
            Harness.TypeKey(nodes, "7", ChrW(27))
            Assert.Equal("12", nodes.Text)
            Assert.Equal(12, CInt(fs.Resolve(Layer & ".Nodes").Value))
        End Using
    End Sub

    <Fact>
    Public Sub EveryLayerFormTakesInputAfterEachNodeDialogButton()
        ' Three layer forms, each closing its node dialog with a different button. The host window
        ' must be enabled again afterwards in every case.
        For Each c In {New With {.Path = Layer, .Button = "Same as node 1"},
                       New With {.Path = "LiqBed.Layer(1)", .Button = "Interpolate"},
                       New With {.Path = "IonBed.Layer(1)", .Button = "Cancel"}}
            Using h As New Harness()
                h.Open(c.Path)
                h.AnswerNext(c.Button)
                Harness.TypeKey(h.Find("_txtOption_1"), "12", ChrW(13))
                Harness.Pump(100)
                Assert.True(h.Window.Enabled, c.Path & " after " & c.Button)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ConvectionOnlyDropsTheAxialKgChoiceAndKeepsKgType()
        Using h As New Harness()
            Dim L As Object = h.Flowsheet.Resolve(Layer)
            ' The assumption is set before Open so that the Kg_Type combo is built without the
            ' axial choice from the start.
            L.Material_Balance_Assumption.Value = "Convection Only"
            h.Open(Layer)
            Assert.Equal("Constant", L.Kg_Type.Value)
            Assert.Equal("Constant", h.Find("_cboOption_17").Text)
            ' A dispersion assumption adds "Based on Axial Dispersion" to the Kg_Type combo's
            ' items.
            Harness.Pick(h.Find("_cboOption_3"), "Convection with Constant Dispersion")
            Assert.Contains("Based on Axial Dispersion", DirectCast(h.Find("_cboOption_17"), ComboBox).Items.Cast(Of String)())
            Harness.Pick(h.Find("_cboOption_3"), "Convection Only")
            Assert.Equal("Constant", L.Kg_Type.Value)
            Assert.Equal("Constant", h.Find("_cboOption_17").Text)
            Assert.DoesNotContain("Based on Axial Dispersion", DirectCast(h.Find("_cboOption_17"), ComboBox).Items.Cast(Of String)())
            ' The list change must happen silently, even though the combo's items change under the
            ' layer's value.
            Assert.Empty(h.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub CountsRefuseWhatIsNotWholeOrBelowTheirMinimum()
        Using h As New Harness()
            Dim fs As Object = h.Flowsheet
            h.Open(Layer)
            ' The box keeps the focus: the refusal message must come once.
            h.Window.Activate()
            h.Find("_txtOption_1").Focus()
            ' "abc" fails as non-numeric, "4.5" as not whole, and "3" as below the minimum of 5.
            ' Each refusal leaves 10 in the box.
            For Each entry In {"abc", "4.5", "3"}
                ' One OK answer is armed per refusal, since each entry raises one message.
                h.AnswerNext("OK")
                Harness.TypeKey(h.Find("_txtOption_1"), entry, ChrW(13))
                Assert.Equal("10", h.Find("_txtOption_1").Text)
            Next
            h.AnswerNext("OK")
            ' The reactions box refuses 0 as below its minimum of 1, then takes 2 with no dialog,
            ' so only one answer is armed for the pair.
            Harness.TypeKey(h.Find("_txtOption_22"), "0", ChrW(13))
            Harness.TypeKey(h.Find("_txtOption_22"), "2", ChrW(13))
            Assert.Equal(2, CInt(fs.Resolve(Layer & ".Gas_Reactions").Value))
            Assert.Equal(10, CInt(fs.Resolve(Layer & ".Nodes").Value))
            ' The dialogs come in entry order: abc, 4.5, 3, then 0. A count of four shows that no
            ' entry raised a second message.
            Assert.Contains("not numeric or an integer", h.Dialogs(0))
            Assert.Contains("not numeric or an integer", h.Dialogs(1))
            Assert.Contains("less than 5!", h.Dialogs(2))
            Assert.Contains("less than 1!", h.Dialogs(3))
            Assert.Equal(4, h.Dialogs.Count)

            ' Outside 1-D a node count is stored with no node dialog.
            fs.Resolve("GasBed.Dimension").Value = "2-D"
            ' No answer is armed here. A node dialog would be closed unanswered, and Dispose would
            ' then fail the test.
            Harness.TypeKey(h.Find("_txtOption_1"), "14", ChrW(13))
            Assert.Equal(14, CInt(fs.Resolve(Layer & ".Nodes").Value))
        End Using
    End Sub

    <Fact>
    Public Sub NPartInterpolatesTheParticleProfiles()
        Using h As New Harness()
            Dim L As Object = h.Flowsheet.Resolve(Layer)
            For k = 1 To 10
                For j = 2 To 4
                    ' Every node gets q = j at the interior points 2 to 4, so the particle profile
                    ' is linear in the point index.
                    L.Part_Bal(1).q(j, k, "N2").Value = CDbl(j)
                Next
            Next
            h.Open(Layer)
            ' Particle MB must be chosen first, because it enables the particle point box
            ' _txtOption_32.
            Harness.Pick(h.Find("_cboOption_6"), "Particle MB")
            ' Enter pressed again while the remap runs starts no second one.
            Dim again = False
            ' When the remap posts its interpolating message, the handler presses Enter again once
            ' from inside it; the flag keeps it from firing more than once.
            AddHandler h.Flowsheet.Application.MessageAdded,
                Sub(m)
                    If m <> "Interpolating new values..." OrElse again Then Return
                    again = True
                    Harness.TypeKey(h.Find("_txtOption_32"), "9", ChrW(13))
                End Sub
            Harness.TypeKey(h.Find("_txtOption_32"), "9", ChrW(13))

            ' A single "Obtaining" line shows that the nested Enter started no second remap.
            Assert.Single(h.Messages, "Obtaining current values...")
            Assert.Equal(9, CInt(L.NPart.Value))
            ' Interior points 2..8 spread over the old interior points 2..4.
            For k = 1 To 10
                For p = 2 To 8
                    ' p = 2 maps to 2, p = 5 to 3, and p = 8 to 4. Seven new interior points
                    ' spread over the old ones in steps of 1/3.
                    Assert.Equal(2 + (p - 2) / 3, CDbl(L.Part_Bal(1).q(p, k, "N2").Value), 9)
                Next
                Assert.Equal("Free", L.Part_Bal(1).q(9, k, "N2").Spec)
            Next
            Assert.Contains("Writing back new values...", h.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsLaunchTheViewsTheOptionsChooseAndInitializeAfterYes()
        Using h As New Harness()
            Dim fs As Object = h.Flowsheet
            h.Open(Layer)
            ' Each view click is checked through the Views list below. The defaults launch
            ' Initials_YVWCT, the pressure and isothermal picks give Initials_YWC, and 2-D gives
            ' Initials_YVC2.
            Click(h, "_cmdButtons_2")
            Harness.Pick(h.Find("_cboOption_4"), "Constant Pressure & Velocity")
            Harness.Pick(h.Find("_cboOption_13"), "Isothermal")
            Click(h, "_cmdButtons_2")
            fs.Resolve("GasBed.Dimension").Value = "2-D"
            Click(h, "_cmdButtons_2")
            Click(h, "_cmdButtons_1")
            Click(h, "_cmdButtons_4")
            Assert.Equal({".Initials_YVWCT", ".Initials_YWC", ".Initials_YVC2", ".Specify", ".Results"}.Select(Function(v) Layer & v), h.Views)

            ' The initialize button asks first. No must leave Initialize_Unit uncalled, and Yes
            ' must call it.
            h.AnswerNext("No")
            Click(h, "_cmdButtons_3")
            Assert.DoesNotContain(Layer & ".Initialize_Unit", h.Calls)
            h.AnswerNext("Yes")
            Click(h, "_cmdButtons_3")
            Assert.Contains(Layer & ".Initialize_Unit", h.Calls)
        End Using
    End Sub

    <Fact>
    Public Sub EnergyBalanceChangeSetsTheTemperatureSpecs()
        Using h As New Harness()
            Dim L As Object = h.Flowsheet.Resolve(Layer)
            h.Open(Layer)
            ' Tg at node 10 starts with the spec Initial. Isothermal frees both Tg and Ts there.
            Assert.Equal("Initial", L.Tg(10).Spec)
            Harness.Pick(h.Find("_cboOption_13"), "Isothermal")
            Assert.Equal("Free", L.Tg(10).Spec)
            Assert.Equal("Free", L.Ts(10).Spec)
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenOpenWritesBackOnlyWhatDiffers()
        Using h As New Harness()
            Dim L As Object = h.Flowsheet.Resolve(Layer)
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "GasLayerTests.save.ads")
            ' The temp file is deleted so that the save starts from nothing.
            IO.File.Delete(file)
            h.Open(Layer)
            h.AnswerFile(file)
            ' Saving lists each variable in Messages with its parameter flag, value and, for
            ' numbers, the unit.
            Click(h, "_cmdButtons_6")
            Assert.Contains("Name: Layer_Height / Is parameter: False / Numerical value: 1.5 / UOM: m", h.Messages)
            Assert.Contains("Name: Kinetic_Model / Is parameter: True / String value: Lumped Resistance", h.Messages)

            ' Two saved values are changed, so the open must restore both. Exactly two "Resolved
            ' modified" lines show that unchanged values were not written back.
            L.Kinetic_Model.Value = "Particle MB"
            L.Layer_Height.Value = 2.5
            h.Messages.Clear()
            h.AnswerFile(file)
            Click(h, "_cmdButtons_5")
            Assert.Equal("Lumped Resistance", L.Kinetic_Model.Value)
            Assert.Equal(1.5, CDbl(L.Layer_Height.Value))
            ' The combo also shows the restored model, not only the variable.
            Assert.Equal("Lumped Resistance", h.Find("_cboOption_6").Text)
            Assert.Equal(2, h.Messages.Where(Function(m) m.StartsWith("Resolved modified")).Count())
        End Using
    End Sub

    <Theory>
    <InlineData("liq", "Default", "liq phase system")>
    <InlineData("gas", "Ions", "not contain: N2")>
    Public Sub OpenRefusesAnotherPhaseOrAMissingComponent(phase As String, componentList As String, message As String)
        Using h As New Harness()
            Dim fs As Object = h.Flowsheet
            Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "GasLayerTests.refuse.ads")
            IO.File.Delete(file)
            h.Open(Layer)
            h.AnswerFile(file)
            Click(h, "_cmdButtons_6")
            ' The model is changed after saving, so a refused open is seen by this value staying
            ' Particle MB.
            fs.Resolve(Layer & ".Kinetic_Model").Value = "Particle MB"
            fs.Componentlist.Value = componentList
            ' The phase field follows the 75-character application name and version.
            Dim bytes = IO.File.ReadAllBytes(file)
            ' The phase name's ASCII bytes overwrite the file from offset 150, and the rest stays
            ' as saved.
            Text.Encoding.ASCII.GetBytes(phase).CopyTo(bytes, 150)
            IO.File.WriteAllBytes(file, bytes)

            h.AnswerFile(file)
            ' OK dismisses the refusal message. Its text is the last dialog seen.
            h.AnswerNext("OK")
            Click(h, "_cmdButtons_5")
            Assert.Contains(message, h.Dialogs.Last())
            Assert.Equal("Particle MB", fs.Resolve(Layer & ".Kinetic_Model").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ProceduresTabListsWhatTheChosenOptionsNeed()
        Using h As New Harness()
            h.Open(Layer)
            Harness.Pick(h.Find("_cboOption_8"), "User Procedure")
            Harness.Pick(h.Find("_cboOption_6"), "User Procedure")   ' a user kinetic model has no MTC
            Harness.Pick(h.Find("_cboOption_11"), "User Procedure")
            Harness.Pick(h.Find("_cboOption_15"), "User Procedure")
            ' Selecting tab 6 shows lstProc, which is then read.
            DirectCast(h.Find("stbOption"), TabControl).SelectedIndex = 6
            ' Four combos are set to User Procedure, but these three names are expected, in this
            ' order.
            Assert.Equal({"pUser_g_DH", "pUser_g_Isotherm_C", "pUser_g_Kinetic"}, DirectCast(h.Find("lstProc"), ListBox).Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub HelpOpensTheTopicOfTheTabOrFocusedControl()
        Using h As New Harness()
            h.Open(Layer)
            ' Three clicks: on the first tab, on tab 2, then with _cboOption_6 focused. Each gives
            ' its own topic, and the focused control wins over the tab.
            Click(h, "_cmdButtons_7")
            DirectCast(h.Find("stbOption"), TabControl).SelectedIndex = 2
            Click(h, "_cmdButtons_7")
            h.Window.Activate()
            h.Find("_cboOption_6").Focus()
            Click(h, "_cmdButtons_7")
            Assert.Equal({"Help topic 18 (adsref.chm>ref) is not installed.", "Help topic 43 (adsref.chm>ref) is not installed.", "Help topic 45 (adsref.chm>ref) is not installed."}, h.Messages)
        End Using
    End Sub

End Class
