''' <summary>
''' Shows one grid row per layer with its number, an editable description and two button cells, and
''' keeps the descriptions in step with the object assigned to ControlContext. ControlContext must
''' be set before BuildTable, which reads each Layer_Description, and before any button click, which
''' opens a form view through the simulation taken from that context. Typing or double-clicking puts
''' the description cell into edit mode. When editing ends, the text is written back to the context,
''' unless Escape cleared _saveChange, in which case the cell is reset from the context. Row index i
''' always maps to layer i + 1.
''' </summary>
Public Class UserControlGrid
    ''' <summary>
    ''' Decides what AfterExitEditMode does with an edited description: True writes it to the
    ''' context, False restores the stored text. KeyDown sets it to False on Escape, and
    ''' AfterExitEditMode sets it back to True after reverting.
    ''' </summary>
    Private _saveChange As Boolean = True
    Private _controlContext As Object
    Private _simulation As Object
    Private _application As Object
    Private _flowsheet As Object

    'Sending Keystrokes to a Control in .Net
    ' keybd_event: stubs/User32/User32.vb stands in for user32.dll's, which cannot be had here.

    Property ControlContext() As Object
        Get
            Return _controlContext
        End Get
        Set(ByVal Value As Object)
            ' Caches the application, its simulation and its flowsheet from the new context.
            ' Setting Nothing clears all three, so no object from an earlier context is kept.
            _controlContext = Value
            If Not (_controlContext Is Nothing) Then
                _application = ControlContext.Application
                _simulation = _application.Simulation
                _flowsheet = _simulation.Flowsheet
            Else
                _application = Nothing
                _simulation = Nothing
                _flowsheet = Nothing
            End If
        End Set
    End Property


    ''' <summary>
    ''' Rebuilds the data source with four string columns and numLayers empty rows, binds the grid,
    ''' then fills each row from the context. numLayers must be at least 1, since the first
    ''' description cell is made active at the end.
    ''' </summary>
    Friend Sub BuildTable(ByVal numLayers As Integer)
        With ultraDataSource
            'Reset the datasource and fill it with data
            .Reset()
            .Band.Columns.Add("Layer", GetType(String))
            .Band.Columns.Add("Description", GetType(String))
            .Band.Columns.Add("Configure", GetType(String))
            .Band.Columns.Add("Specify", GetType(String))
            .Rows.SetCount(numLayers)
        End With

        With ultraGridMain
            'Set the grid's datasource
            .DataSource = ultraDataSource

            ' The two button columns get blank headers; their cells show the words Configure and
            ' Specify as values, which the loop below sets.
            .DisplayLayout.Bands(0).Columns(2).Header.Caption = String.Empty
            .DisplayLayout.Bands(0).Columns(3).Header.Caption = String.Empty

            .DisplayLayout.Bands(0).Columns(0).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.BackColorDisabled = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(0).CellAppearance.ForeColorDisabled = Color.Black
            .DisplayLayout.Bands(0).Columns(1).CellAppearance.BackColor = Color.White
            .DisplayLayout.Bands(0).Columns(1).CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
            ' The button cells cannot be activated; ultraGridMain_MouseClick finds clicks on them
            ' by hit-testing instead.
            .DisplayLayout.Bands(0).Columns(2).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(3).CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            .DisplayLayout.Bands(0).Columns(2).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
            .DisplayLayout.Bands(0).Columns(3).Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button

            .DisplayLayout.Bands(0).Columns(2).CellAppearance.BackColor = SystemColors.Control
            .DisplayLayout.Bands(0).Columns(3).CellAppearance.BackColor = SystemColors.Control

            ' Row i holds layer i + 1; for example, row 0 shows "1" and the text of
            ' Layer_Description(1).
            For i As Integer = 0 To numLayers - 1
                .Rows(i).Cells("Layer").Value = (i + 1).ToString
                .Rows(i).Cells("Description").Value = ControlContext.Layer_Description(i + 1).Value
                .Rows(i).Cells(2).Value = "Configure"
                .Rows(i).Cells(3).Value = "Specify"
            Next

            ' Starts with the first description cell active, so KeyDown, which only acts on column
            ' 1, handles typing at once.
            .ActiveCell = .Rows(0).Cells(1)
        End With

        ' Widths are fitted after the values are in place, so they match the loaded text.
        ResizeGrid()
    End Sub

    ''' <summary>
    ''' Sends a key-down and then a key-up for the given code, so a keystroke that opened the editor
    ''' also reaches the editor.
    ''' </summary>
    Private Sub PressKey(ByVal keyCode As Byte)
        Const KEYEVENTF_KEYDOWN As Integer = &H1
        Const KEYEVENTF_KEYUP As Integer = &H3
        ' Send a key down Then key up.
        keybd_event(keyCode, &H45, KEYEVENTF_KEYDOWN, 0)
        keybd_event(keyCode, &H45, KEYEVENTF_KEYUP, 0)
    End Sub

    ''' <summary>
    ''' Sets each column to the width its content in the visible rows needs. It runs after loading
    ''' and after each saved description, so longer text stays visible.
    ''' </summary>
    Private Sub ResizeGrid()
        For Each col As Infragistics.Win.UltraWinGrid.UltraGridColumn In ultraGridMain.DisplayLayout.Bands(0).Columns
            col.Width = col.CalculateAutoResizeWidth(Infragistics.Win.UltraWinGrid.PerformAutoSizeType.VisibleRows, True)
        Next
    End Sub

    ''' <summary>
    ''' Puts the active cell into edit mode. If the cell holds a value and editing started, it
    ''' places the caret after the last character; for example, "Bottom" gives SelStart 6.
    ''' </summary>
    Private Sub EnterGridEditMode()
        If (Not ultraGridMain.ActiveCell Is Nothing) Then
            ultraGridMain.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            If (Not ultraGridMain.ActiveCell.Value Is Nothing) Then
                If (ultraGridMain.ActiveCell.IsInEditMode) Then
                    ultraGridMain.ActiveCell.SelStart = ultraGridMain.ActiveCell.Value.ToString.Length
                End If
            End If
        End If
    End Sub

    'Format "Ultra Windows Desktop grid's cells with grid settings"
    Private Sub ultraGridMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ultraGridMain.InitializeLayout
        ' Clicking selects a cell and text is centered. Rows cannot be added and columns cannot be
        ' moved or swapped, so the grid keeps the shape BuildTable gave it.
        e.Layout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect
        e.Layout.Appearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.Layout.Appearance.BackColor = Color.Gray
        e.Layout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        e.Layout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        e.Layout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        e.Layout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
    End Sub

    ''' <summary>
    ''' Double-clicking a description edits it. Double-clicking a layer number jumps to that row's
    ''' description and edits it; for example, the value "3" gives row 2, cell 1.
    ''' </summary>
    Private Sub ultraGridMain_DoubleClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickCellEventArgs) Handles ultraGridMain.DoubleClickCell
        If e.Cell.Column.Key = "Description" Then
            EnterGridEditMode()
        ElseIf e.Cell.Column.Key = "Layer" Then
            With ultraGridMain
                .ActiveCell = .Rows(CInt(e.Cell.Value.ToString) - 1).Cells(1)
                EnterGridEditMode()
            End With
        End If
    End Sub

    Private Sub ultraGridMain_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ultraGridMain.MouseClick
        ' Finds the cell under the mouse. Only a single click on a Configure or Specify cell does
        ' anything: it opens that layer's form view, so a click in row 2 opens GetPath &
        ' ".Layer(3).Configure".
        Dim elem As Infragistics.Win.UIElement = ultraGridMain.DisplayLayout.UIElement.ElementFromPoint(e.Location)
        If Not (elem Is Nothing) Then
            Dim gridCell As Infragistics.Win.UltraWinGrid.UltraGridCell = elem.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell))
            If Not (gridCell Is Nothing) Then
                If e.Clicks = 1 Then
                    If gridCell.Column.Key = "Configure" Then
                        _simulation.LaunchFormView(ControlContext.GetPath & ".Layer(" & (gridCell.Row.Index + 1).ToString & ").Configure", True)
                    ElseIf gridCell.Column.Key = "Specify" Then
                        _simulation.LaunchFormView(ControlContext.GetPath & ".Layer(" & (gridCell.Row.Index + 1).ToString & ").Specify", True)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ultraGridMain_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ultraGridMain.AfterExitEditMode
        If (ultraGridMain.ActiveCell IsNot Nothing) Then
            If Not (ultraGridMain.ActiveCell.Value Is Nothing) Then
                ' The wait cursor stays up while the context is written and is then restored.
                Me.Cursor = Cursors.WaitCursor
                If _saveChange Then
                    ' Stores the edited text in the layer for this row, then refits the widths to
                    ' the new text.
                    ControlContext.Layer_Description(ultraGridMain.ActiveCell.Row.Index + 1).Value = ultraGridMain.ActiveCell.Value.ToString
                    ResizeGrid()
                Else
                    'Set the grid cell back to it original value
                    ultraGridMain.ActiveCell.Value = ControlContext.Layer_Description(ultraGridMain.ActiveCell.Row.Index + 1).Value
                    ' Turns saving back on, so the next edit is written back.
                    _saveChange = True
                End If
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub ultraGridMain_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ultraGridMain.BeforeEnterEditMode
    End Sub

    ''' <summary>
    ''' Acts only on the description column. While editing, Escape marks the edit to be discarded
    ''' and cancels the row update, and Enter ends editing with saving on. Outside edit mode, Escape
    ''' is swallowed and F2 is left to the grid. Any other key starts editing and is replayed, so
    ''' the first character typed lands in the cell.
    ''' </summary>
    Private Sub ultraGridMain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ultraGridMain.KeyDown
        If ultraGridMain.ActiveCell IsNot Nothing AndAlso ultraGridMain.ActiveCell.Column.Index = 1 Then
            If ultraGridMain.ActiveCell.IsInEditMode Then
                If (e.KeyCode = Keys.Escape) Then
                    _saveChange = False
                    ultraGridMain.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CancelRowUpdate)
                    e.Handled = True
                ElseIf (e.KeyCode = Keys.Enter) Then
                    _saveChange = True
                    ultraGridMain.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                End If
            Else
                If (e.KeyCode = Keys.Escape) Then
                    e.Handled = True
                ElseIf (e.KeyCode = Keys.F2) Then
                    'Do nothing
                Else
                    EnterGridEditMode()
                    ' Enter only opens the editor; replaying it would reach the editing branch
                    ' above and end editing at once.
                    If (e.KeyCode <> Keys.Enter) Then
                        PressKey(e.KeyCode)
                    End If
                End If
            End If
        End If
    End Sub

End Class
