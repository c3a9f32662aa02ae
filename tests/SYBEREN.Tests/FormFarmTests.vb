Imports Host

''' <summary>FormFarm on the flowsheet and on an object given directly, its toolbar and the fit of the host window.</summary>
Public Class FormFarmTests

    ''' <summary>
    ''' Looks up the status strip "stbMain" in window w, or in the harness's default window when w
    ''' is Nothing, and returns the panel with the given name. The tests read the panel's Text and
    ''' Width from it.
    ''' </summary>
    Private Shared Function StatusItem(h As Harness, name As String, Optional w As Control = Nothing) As ToolStripItem
        Return DirectCast(h.Find("stbMain", w), StatusStrip).Items(name)
    End Function

    ''' <summary>
    ''' Clicks a toolbar item on the default window by its item name. Whatever the click does shows
    ''' up in h.Views, h.Messages or h.Dialogs, which the toolbar test then reads.
    ''' </summary>
    Private Shared Sub Click(h As Harness, button As String)
        DirectCast(h.Find("tbrMain"), ToolStrip).Items(button).PerformClick()
    End Sub

    <Fact>
    Public Sub FlowsheetListsEveryPathAndOpensTheSelectedOneWithPathAndTypeAtTheirMeasuredWidths()
        Using h As New Harness()
            ' With no path, Open loads the flowsheet itself and embeds no form, so it returns
            ' Nothing.
            Assert.Null(h.Open())
            Dim blocks = DirectCast(h.Find("_cboBlock_0"), ComboBox), streams = DirectCast(h.Find("_cboBlock_1"), ComboBox)
            ' Row 0 is checked against the flowsheet's blocks and row 1 against its streams. Both
            ' sides are sorted, so only the set of paths is compared and the combo's own order
            ' does not matter.
            For Each pair In {New With {.Combo = blocks, .List = h.Flowsheet.Blocks}, New With {.Combo = streams, .List = h.Flowsheet.Streams}}
                Dim paths = pair.List.Cast(Of Object)().Select(Function(o) CStr(o.GetPath())).OrderBy(Function(x) x)
                Assert.Equal(paths, pair.Combo.Items.Cast(Of String)().OrderBy(Function(x) x))
            Next
            blocks.SelectedItem = "LiqFeed"
            DirectCast(h.Find("_cmdBlock_0"), Button).PerformClick()
            Assert.IsType(Of SYBEREN.Liq_FeedProd)(h.EmbeddedForm)
            Assert.False(h.Find("fraMain").Visible)
            Assert.False(h.Find("lblMain").Visible)
            ' Each panel is as wide as its text measured in pixels, plus one "W".
            Using g = h.Window.Farm.CreateGraphics()
                For Each p In {"NameLabel:LiqFeed", "Type:liq_feed"}
                    ' Each entry is split at the colon into a panel name ("NameLabel") and its
                    ' expected text ("LiqFeed").
                    Dim item = StatusItem(h, p.Split(":"c)(0)), text = p.Split(":"c)(1)
                    Assert.Equal(text, item.Text)
                    Assert.Equal(CInt(g.MeasureString(text, h.Window.Farm.Font).Width + g.MeasureString("W", h.Window.Farm.Font).Width), item.Width)
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub EmptyListDisablesItsPickerAndATypedBlockOfNoRowsTypeShowsNoForm()
        Using h As New Harness()
            ' The flowsheet has one block and no streams, so the stream picker has nothing to
            ' list. Pump lets the new window finish filling its pickers before anything is
            ' checked.
            Dim fs = FlowsheetFile.Parse({"block Abc Cycle_Organizer"})
            Dim w = HostWindow.Open(fs)
            Harness.Pump()
            For Each name In {"_lblBlock_1", "_cboBlock_1", "_cmdBlock_1"}
                ' The control name is passed as the failure message, so a failure names the
                ' control that was still enabled.
                Assert.False(h.Find(name, w).Enabled, name)
            Next
            Assert.True(h.Find("fraMain", w).Visible)
            ' A block the host added since the list was filled is opened by its typed name.
            fs.AddBlock("Cycle_Organizer", "Org")
            Dim blocks = DirectCast(h.Find("_cboBlock_0", w), ComboBox)
            ' "Org" is not among the picker's items. Clearing the selection makes the button work
            ' only from the combo's Text.
            blocks.SelectedIndex = -1
            blocks.Text = "Org"
            DirectCast(h.Find("_cmdBlock_0", w), Button).PerformClick()
            Assert.Equal("Org", StatusItem(h, "NameLabel", w).Text)
            Assert.Equal("Cycle_Organizer", StatusItem(h, "Type", w).Text)
            Assert.False(h.Find("fraMain", w).Visible)
            ' The block is named and typed in the status panels but has no form, so the frame
            ' stays hidden and the label shows a message in its place.
            Assert.True(h.Find("lblMain", w).Visible)
            Assert.Equal("No Configure Form Available", h.Find("lblMain", w).Text)
        End Using
    End Sub

    <Fact>
    Public Sub BlockStreamOrLayerGivenDirectlyEmbedsTheFirstMatchingRowsForm()
        ' liq_feed is also in row 12's liq_feed_distrib; row 11 comes first.
        For Each p In {"LiqFeed:Liq_FeedProd", "IonMix2:IonX_Mix", "L1:Liq_Connect", "LiqBed.Layer(1):Liq_Layer"}
            ' A fresh Harness is made for each case, so no embedded form carries over from the
            ' previous path.
            Using h As New Harness()
                h.Open(p.Split(":"c)(0))
                ' The embedded form is the only child control whose type comes from the farm's own
                ' assembly. Single() therefore also checks that exactly one form is embedded.
                Dim forms = h.Window.Farm.Controls.Cast(Of Control)().Where(Function(c) c.GetType().Assembly Is h.Window.Farm.GetType().Assembly)
                Assert.Equal(p.Split(":"c)(1), forms.Single().GetType().Name)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub FarmOrFormShownBeforeItsContextShowsOnceTheContextComes()
        Using h As New Harness()
            ' Both controls are late-bound Objects created by ProgId. ControlContext is set only
            ' after the host form is shown and pumped, which proves that a context arriving late
            ' still fills the farm and the valve.
            Dim farm As Object = HostWindow.CreateByProgId(HostWindow.FormFarmProgId)
            Dim valve As Object = HostWindow.CreateByProgId("SYBEREN380.Gas_Valve")
            Dim w As New Form()
            w.Controls.Add(farm)
            w.Controls.Add(valve)
            w.Show()
            Harness.Pump()
            farm.ControlContext = h.Flowsheet
            valve.ControlContext = h.Flowsheet.Resolve("GasValve")
            Harness.Pump()
            Assert.True(h.Find("fraMain", farm).Visible)
            Assert.NotEmpty(DirectCast(h.Find("_cboBlock_0", farm), ComboBox).Items)
            Assert.Equal("Linear", h.Find("_cboOption_1", valve).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarLaunchesVariablesCopiesPrintsAndOpensHelp()
        Using h As New Harness()
            h.Open()
            Click(h, "AllVar")
            Assert.Equal("LocalVariables", h.Views.Last())
            Click(h, "Help")
            ' With no block embedded, Help reports topic 755. After GasValve is embedded, Help
            ' reports topic 528, so the topic follows the embedded form.
            Assert.Equal("Help topic 755 (adslibref.chm>ref) is not installed.", h.Messages.Last())
            DirectCast(h.Find("_cboBlock_0"), ComboBox).SelectedItem = "GasValve"
            DirectCast(h.Find("_cmdBlock_0"), Button).PerformClick()
            Click(h, "Help")
            Assert.Equal("Help topic 528 (adslibref.chm>ref) is not installed.", h.Messages.Last())
            ' The clipboard is cleared first, so ContainsImage can only be true because Copy put
            ' an image there.
            Clipboard.Clear()
            Click(h, "Copy")
            Assert.True(Clipboard.ContainsImage())
            ' This machine has no printer: the print is tried and the user is told why it failed.
            h.AnswerNext("OK")
            Click(h, "Print")
            Assert.Contains("tbrMain_ButtonClick:" & vbCrLf & "No printers are installed.", h.Dialogs.Single())
        End Using
        Using h As New Harness()
            h.Open("GasValve")
            ' With a block opened directly, AllVar opens that block's AllVariables view instead of
            ' LocalVariables.
            Click(h, "AllVar")
            Assert.Equal("GasValve.AllVariables", h.Views.Single())
        End Using
    End Sub

    <Fact>
    Public Sub CopyAndPrintImageHoldsTheFormsControls()
        Using h As New Harness()
            h.Open("GasValve")
            Harness.Pump(100)
            Dim farm = h.Window.Farm
            ' The private shared WindowImage is called through reflection with the farm's handle
            ' as an Int32, and its result is the bitmap that Copy and Print use.
            Dim image = DirectCast(GetType(ADSIMShared.General).GetMethod("WindowImage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {farm.Handle.ToInt32()}), Bitmap)
            Dim label = h.Find("_lblOption_0")
            ' The label's rectangle goes from its own client space to screen space and then to the
            ' farm's client space, so the pixel coordinates line up with the image.
            Dim area = farm.RectangleToClient(label.RectangleToScreen(label.ClientRectangle))
            Dim colours = From x In Enumerable.Range(area.Left, area.Width) From y In Enumerable.Range(area.Top, area.Height) Select image.GetPixel(x, y)
            ' A rectangle of one colour would be plain background. Two or more colours mean the
            ' label's text was drawn into the image.
            Assert.True(colours.Distinct().Count() > 1, "the label's text is not in the image")
        End Using
    End Sub

    <Fact>
    Public Sub FirstResizeAfterTheFormIsEmbeddedFitsAndTitlesTheHostWindowOnce()
        Using h As New Harness()
            Dim f = h.Open("GasValve")
            Dim frame = h.Find("Frame")
            ' The frame's client area is exactly the form's width, and the toolbar, status strip
            ' and form heights stacked.
            Assert.Equal(New Size(f.Width, h.Find("tbrMain").Height + h.Find("stbMain").Height + f.Height), frame.ClientSize)
            Assert.Equal("Configure Block/Stream GasValve", h.Window.Text)
            ' Later resizes leave the title alone.
            h.Window.Text = "Moved"
            ' Widening by 40 raises another resize, after which the title set by hand must still
            ' be there.
            h.Window.Width += 40
            Harness.Pump(100)
            Assert.Equal("Moved", h.Window.Text)
        End Using
    End Sub

End Class
