Imports System.Reflection

''' <summary>Gas_Bed, Liq_Bed and IonX_Bed with their layer grid and bed picture, on the sample's GasBed, LiqBed and IonBed.</summary>
Public Class BedTests

    ''' <summary>
    ''' The order is relied on by ShowTagsStreamsChecksGlobalsAndOffersButtons, which pairs Beds(i)
    ''' with streams(2*i), streams(2*i+1) and helps(i).
    ''' </summary>
    Private Shared ReadOnly Beds As String() = {"GasBed", "LiqBed", "IonBed"}

    ''' <summary>A key down on the focused control, preprocessed as the message loop does.</summary>
    Private Shared Sub Press(c As Control, key As Keys)
        ' &H100 is WM_KEYDOWN; PreProcessMessage runs the control's command- and dialog-key
        ' handling, where the grid treats Enter, Escape, F2, Tab and the arrows; nothing goes to
        ' WndProc, so no character follows.
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(CInt(key)), IntPtr.Zero)
        c.PreProcessMessage(m)
    End Sub

    ''' <summary>The character of a key, as the message loop hands it to the window the key went to.</summary>
    Private Shared Sub TypeChar(c As Control, ch As Char)
        ' &H102 is WM_CHAR, handed straight to the protected WndProc by reflection, skipping
        ' preprocessing, as a character arrives after its key down.
        Dim m = Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {m})
    End Sub

    Private Shared Function Grid(h As Harness) As DataGridView
        ' The grid is the first child of the control named ultraGridMain, not that control itself.
        Return DirectCast(h.Find("ultraGridMain").Controls(0), DataGridView)
    End Function

    Private Shared Sub ClickCell(h As Harness, column As Integer, row As Integer)
        ' With cutOverflow False, a cell only partly in view still gives its full rectangle, and
        ' the click lands at its centre.
        Dim r = Grid(h).GetCellDisplayRectangle(column, row, False)
        Harness.Raise(Grid(h), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
    End Sub

    ''' <summary>The bed picture's drawing box (inside the UserControlBed of the same name).</summary>
    Private Shared Function Picture(h As Harness) As Control
        Return h.Find("pbxBed", h.Find("pbxBed"))
    End Function

    ''' <summary>Moves the mouse over the picture at height y and returns the tooltip shown.</summary>
    Private Shared Function Hover(h As Harness, y As Integer) As String
        Dim bed = h.Find("pbxBed")
        ' The hover runs on the inner drawing box, but the ToolTip comes from a non-public toolTip
        ' property of the outer pbxBed, and its text is read for the inner box.
        Harness.Raise(Picture(h), "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, y, 0))
        Dim tip = DirectCast(bed.GetType().GetProperty("toolTip", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(bed), ToolTip)
        Return tip.GetToolTip(Picture(h))
    End Function

    ''' <summary>Closes the host window a layer's Configure view opens, and any message its layer form (another job) shows first.</summary>
    Private Shared Sub CloseLayerWindow(h As Harness)
        ' The handler calls itself again for any form that is not a HostWindow, so a message shown
        ' first is closed and the handler stays set for the host window that follows.
        h.AnswerNext(Nothing, Sub(f)
                                  f.Close()
                                  If Not TypeOf f Is Host.HostWindow Then CloseLayerWindow(h)
                              End Sub)
    End Sub

    <Fact>
    Public Sub LayerCountCommitsRebuildsAndRefuses()
        ' Each bed runs in its own Harness, so the rejected entries below are recorded for that
        ' bed only.
        For Each bed In Beds
            Using h As New Harness()
                h.Open(bed)
                Dim txt = h.Find("_txtOption_0")
                Dim layers = h.Flowsheet.Resolve(bed & ".Number_Layers")
                ' Enter (13) commits 3 layers and the grid is rebuilt to 3 rows; a hover near the
                ' top (y = 5) finds layer 3, as the highest layer is drawn uppermost.
                Harness.TypeKey(txt, "3", ChrW(13))
                Assert.Equal(3, CInt(layers.Value))
                Assert.Equal(3, Grid(h).RowCount)
                Assert.StartsWith("Layer 3 - ", Hover(h, 5))

                ' Escape (27) puts back the committed 3 in place of the typed 7 and writes
                ' nothing.
                Harness.TypeKey(txt, "7", ChrW(27))
                Assert.Equal("3", txt.Text)
                ' Each answer is set up before the step that shows its message: 0 layers is
                ' refused on Enter, and "x" as not numeric on Leave.
                h.AnswerNext("OK")
                Harness.TypeKey(txt, "0", ChrW(13))
                h.AnswerNext("OK")
                txt.Text = "x"
                Harness.Raise(txt, "OnLeave", EventArgs.Empty)
                ' The pump comes before checking that the box shows 3 again after the refusals.
                Harness.Pump(200)
                Assert.Equal("3", txt.Text)
                Assert.Equal(3, CInt(layers.Value))
                Dim type = CStr(h.Flowsheet.Resolve(bed).TypeName)
                ' Both refusals are recorded in order, each prefixed with the block's TypeName.
                Assert.Equal({type & ": You must have 1 or more layers in the bed", type & ": The value you have entered is not numeric"}, h.Dialogs)

                ' Leave commits without Enter; dropping to 1 layer rebuilds the grid to a single
                ' row.
                txt.Text = "1"
                Harness.Raise(txt, "OnLeave", EventArgs.Empty)
                Assert.Equal(1, CInt(layers.Value))
                Assert.Equal(1, Grid(h).RowCount)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub GasBedOptionsFollowTheEnableRules()
        Using h As New Harness()
            h.Open("GasBed")
            Dim orientation = DirectCast(h.Find("_cboOption_1"), ComboBox)
            Dim dimension = h.Find("_cboOption_2")
            Dim heatEx = DirectCast(h.Find("_cboOption_3"), ComboBox)
            Dim specify = h.Find("_cmdMain_0")
            ' On open, dimension and heat exchange are enabled and Specify is not; Constant Duty
            ' swaps that, and Radial then disables all three.
            Assert.True(dimension.Enabled And heatEx.Enabled)
            Assert.False(specify.Enabled)

            heatEx.SelectedIndex = heatEx.Items.IndexOf("Constant Duty")
            Assert.Equal("Constant Duty", h.Flowsheet.Resolve("GasBed.IntHeatEx").Value)
            Assert.False(dimension.Enabled)
            Assert.True(specify.Enabled)

            orientation.SelectedIndex = orientation.Items.IndexOf("Radial")
            Assert.Equal("Radial", h.Flowsheet.Resolve("GasBed.Bed_Orientation").Value)
            Assert.False(heatEx.Enabled Or specify.Enabled Or dimension.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LiqBedHydrostaticHeadEnablesOrientation()
        Using h As New Harness()
            ' The global is set before Open so that the form loads with the box checked and
            ' orientation enabled.
            Dim hydroHead = h.Flowsheet.Resolve("Global.LiqHydroHead")
            hydroHead.Value = True
            h.Open("LiqBed")
            Dim check = DirectCast(h.Find("_chkOption_0"), CheckBox)
            Dim orientation = DirectCast(h.Find("_cboOption_1"), ComboBox)
            Assert.True(check.Checked And orientation.Enabled)

            ' Each click flips the box and writes LiqHydroHead; orientation follows it off and
            ' back on.
            Harness.Raise(check, "OnClick", EventArgs.Empty)
            Assert.False(hydroHead.Value Or orientation.Enabled)
            Harness.Raise(check, "OnClick", EventArgs.Empty)
            Assert.True(hydroHead.Value And orientation.Enabled)
            orientation.SelectedIndex = orientation.Items.IndexOf("Horizontal")
            Assert.Equal("Horizontal", h.Flowsheet.Resolve("LiqBed.Orientation").Value)
        End Using
    End Sub

    <Fact>
    Public Sub KeyOnADescriptionCellNotBeingEditedStartsTheEditWithItsCharacterOnce()
        For Each bed In Beds
            Using h As New Harness()
                ' The editor puts the caret after the text: an empty description takes just what is typed.
                h.Flowsheet.Resolve(bed & ".Layer_Description(1)").Value = ""
                h.Open(bed)
                Dim view = Grid(h)
                ' Column 1 holds the description and row 0 is layer 1 (Layer_Description(1)).
                view.CurrentCell = view(1, 0)
                ' The key down starts the edit and the following WM_CHAR to the grid reaches the
                ' editor, so the result reads Quartz; a second Q would show a character made
                ' twice.
                Press(view, Keys.Q)
                TypeChar(view, "Q"c)
                For Each ch In "uartz"
                    TypeChar(view.EditingControl, ch)
                Next
                Press(view.EditingControl, Keys.Enter)
                Assert.Equal("Quartz", h.Flowsheet.Resolve(bed & ".Layer_Description(1)").Value)
                ' Nothing is asserted here: these keys only have to pass through the grid, no
                ' longer editing, without an exception.
                For Each key In {Keys.Left, Keys.Down, Keys.Tab}
                    Press(view, key)
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub LayerGridEditsDescriptionsAndLaunchesLayerViews()
        Using h As New Harness()
            ' Only layer 2 is renamed; layer 1 keeps the sample's Adsorbent, as the first
            ' assertion shows.
            h.Flowsheet.Resolve("GasBed.Layer_Description(2)").Value = "Carbon"
            h.Open("GasBed")
            Dim view = Grid(h)
            Assert.Equal({"Adsorbent", "Carbon"}, {CStr(view(1, 0).Value), CStr(view(1, 1).Value)})

            view.CurrentCell = view(1, 1)
            ' F2 starts the edit and Enter ends it and writes the text; grid row 1 is
            ' Layer_Description(2).
            Press(view, Keys.F2)
            view.EditingControl.Text = "Zeolite"
            Press(view.EditingControl, Keys.Enter)
            Assert.False(view.IsCurrentCellInEditMode)
            Assert.Equal("Zeolite", h.Flowsheet.Resolve("GasBed.Layer_Description(2)").Value)

            ' An edit begun from the double-click and cancelled with Escape leaves both the cell
            ' and the variable at Adsorbent.
            Harness.Raise(view, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
            view.EditingControl.Text = "Junk"
            Press(view.EditingControl, Keys.Escape)
            Assert.Equal("Adsorbent", view(1, 0).Value)
            Assert.Equal("Adsorbent", h.Flowsheet.Resolve("GasBed.Layer_Description(1)").Value)

            ' Set up before the clicks: clicking column 2 of row 0 opens layer 1's Configure,
            ' whose windows this handler closes, while column 3 of row 1 records layer 2's
            ' Specify.
            CloseLayerWindow(h)
            ClickCell(h, 2, 0)
            ClickCell(h, 3, 1)
            Assert.Equal({"GasBed.Layer(1).Configure", "GasBed.Layer(2).Specify"}, h.Views)
            Assert.StartsWith("Configure Block/Stream GasBed.Layer(1):", h.Dialogs.Last())
            Assert.Contains("Form view: GasBed.Layer(2).Specify", h.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BedPictureDrawsLayerBandsByHeight()
        Using h As New Harness()
            ' The total height is 4 and layer 2, drawn on top, takes 1/4. A hover at 1/5 (20%) is
            ' in layer 2, and one at 2/5 (40%) is in layer 1. After layer 2 is set to 3 it takes
            ' half, so 40% falls in layer 2.
            h.Flowsheet.Resolve("GasBed.Layer(1).Hb").Value = 3.0
            h.Flowsheet.Resolve("GasBed.Layer(2).Hb").Value = 1.0
            h.Open("GasBed")
            ' Layer 2 is drawn on top, a quarter of the height; with equal heights it would take half.
            Dim height = Picture(h).ClientSize.Height
            Assert.Equal("Layer 2 - Adsorbent", Hover(h, height \ 5))
            Assert.Equal("Layer 1 - Adsorbent", Hover(h, height * 2 \ 5))

            h.Flowsheet.Resolve("GasBed.Layer(2).Hb").Value = 3.0
            Harness.Pump(800)
            Assert.Equal("Layer 2 - Adsorbent", Hover(h, height * 2 \ 5))

            ' Only the launch: the host window on a layer is checked with the grid.
            h.Flowsheet.Application.Simulation.ConfigureHandler = Nothing
            ' At 4/5 of the height with equal heights, the press lands in the lower band, layer 1,
            ' so its Configure is recorded.
            Harness.Raise(Picture(h), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, height * 4 \ 5, 0))
            Assert.Equal({"GasBed.Layer(1).Configure"}, h.Views)
        End Using
        ' A bed of no height draws no band.
        Using h As New Harness()
            ' Both heights are 0; Refresh forces a paint before the hover, which then finds no
            ' band and an empty tooltip.
            h.Flowsheet.Resolve("GasBed.Layer(1).Hb").Value = 0.0
            h.Flowsheet.Resolve("GasBed.Layer(2).Hb").Value = 0.0
            h.Open("GasBed")
            Picture(h).Refresh()
            Assert.Equal("", Hover(h, 50))
        End Using
    End Sub

    <Fact>
    Public Sub ShowTagsStreamsChecksGlobalsAndOffersButtons()
        ' For bed i, streams(2*i) is its inlet, which must get Destination_Unit_Type Bed, and
        ' streams(2*i+1) its outlet, which must get Source_Unit_Type Bed.
        Dim streams = {"G2", "G3", "L2", "L3", "I2", "I3"}
        Dim helps = {"Help topic 7 (adsref.chm", "Help topic 619 (adslibref.chm", "Help topic 536 (adslibref.chm"}
        For i = 0 To 2
            Using h As New Harness()
                ' Cyclic is set True so that the check on show can be seen clearing it; Constant
                ' Duty enables GasBed's Specify, so clicking it records a view.
                h.Flowsheet.Resolve("Global.Cyclic").Value = True
                h.Flowsheet.Resolve("GasBed.IntHeatEx").Value = "Constant Duty"
                h.Open(Beds(i))
                Assert.Equal("Bed", h.Flowsheet.Resolve(streams(2 * i) & ".Destination_Unit_Type").Value)
                Assert.Equal("Bed", h.Flowsheet.Resolve(streams(2 * i + 1) & ".Source_Unit_Type").Value)
                Assert.False(h.Flowsheet.Resolve("Global.Cyclic").Value)

                ' The buttons are clicked in name order, so the last message comes from the last
                ' button, help, and for GasBed the views are Specify then Results.
                For Each b In h.Find("fraMain", h.EmbeddedForm).Controls.OfType(Of Button)().OrderBy(Function(c) c.Name)
                    b.PerformClick()
                Next
                Assert.StartsWith(helps(i), h.Messages.Last())
                If i = 0 Then Assert.Equal({"GasBed.Specify", "GasBed.Results"}, h.Views)
            End Using
        Next
    End Sub

End Class
