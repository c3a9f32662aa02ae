' Stand-in for the third-party grid, which cannot be had here: the grid control, on a DataGridView.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinDataSource

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' Shows an UltraDataSource on a DataGridView: a row per data-source row, a column per data-source
    ''' column. The values stay in the data source. Cells are edited only on request (PerformAction,
    ''' F2); the grid's KeyDown sees keys typed in the editor too, and MouseClick clicks on any cell.
    ''' </summary>
    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents _view As New KeyView(Me)
        Private _source As UltraDataSource
        ' Set while an edit ends without keeping the editor's text.
        Private _cancelling As Boolean
        ' Set while PerformAction starts an edit: the view may start none of its own (Mono's starts one
        ' on a click on the current cell, whatever its EditMode).
        Private _entering As Boolean

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event DoubleClickCell As EventHandler(Of DoubleClickCellEventArgs)
        Public Event BeforeEnterEditMode As CancelEventHandler
        Public Event AfterExitEditMode As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            DisplayLayout = New UltraGridLayout(Me)
            Rows = New RowsCollection(Me)
            _view.Dock = DockStyle.Fill
            _view.VirtualMode = True
            _view.AllowUserToAddRows = False
            _view.AllowUserToDeleteRows = False
            _view.MultiSelect = False
            _view.SelectionMode = DataGridViewSelectionMode.CellSelect
            _view.EditMode = DataGridViewEditMode.EditProgrammatically
            Controls.Add(_view)
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public ReadOnly Property Rows As RowsCollection

        Friend ReadOnly Property View As DataGridView
            Get
                Return _view
            End Get
        End Property

        ''' <summary>An UltraDataSource. Each set shows it afresh and raises InitializeLayout.</summary>
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(ByVal value As Object)
                _source = TryCast(value, UltraDataSource)
                _view.CurrentCell = Nothing
                _view.Columns.Clear()
                Dim columns = DisplayLayout.Bands(0).ColumnList
                columns.Clear()
                If _source IsNot Nothing Then
                    For Each dataColumn In _source.Band.Columns
                        columns.Add(New UltraGridColumn(dataColumn.Key, columns.Count, dataColumn.DataType))
                        _view.Columns.Add(columns.Last().View)
                    Next
                    If columns.Count > 0 Then _view.RowCount = _source.Rows.Count
                End If
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(DisplayLayout))
                ApplyLayout()
            End Set
        End Property

        Public Property ActiveCell As UltraGridCell
            Get
                Dim address = _view.CurrentCellAddress
                If address.X < 0 OrElse address.Y < 0 Then Return Nothing
                Return Rows(address.Y).Cells(address.X)
            End Get
            Set(ByVal value As UltraGridCell)
                _view.CurrentCell = If(value Is Nothing, Nothing, _view.Rows(value.Row.Index).Cells(value.Column.Index))
            End Set
        End Property

        ''' <summary>
        ''' EnterEditMode edits the active cell (unless read-only or BeforeEnterEditMode cancels).
        ''' ExitEditMode leaves edit mode keeping what was typed; CancelRowUpdate leaves it dropping
        ''' that. Returns whether it was done.
        ''' </summary>
        Public Function PerformAction(ByVal action As UltraGridAction) As Boolean
            If action = UltraGridAction.EnterEditMode Then
                If _view.CurrentCell Is Nothing Then Return False
                _entering = True
                Try
                    Return _view.BeginEdit(False)
                Finally
                    _entering = False
                End Try
            End If
            Return ExitEditMode(cancel:=action = UltraGridAction.CancelRowUpdate)
        End Function

        Friend Property CellValue(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Return If(_source Is Nothing, Nothing, _source.Rows.Value(row, column))
            End Get
            Set(ByVal value As Object)
                _source.Rows.Value(row, column) = value
                _view.InvalidateCell(column, row)
            End Set
        End Property

        Friend Function ElementAt(ByVal point As Point) As UIElement
            Dim hit = _view.HitTest(point.X, point.Y)
            Select Case hit.Type
                Case DataGridViewHitTestType.Cell
                    Dim cell = Rows(hit.RowIndex).Cells(hit.ColumnIndex)
                    Return New UIElement(Me, cell, cell.Row, cell.Column)
                Case DataGridViewHitTestType.ColumnHeader
                    Return New UIElement(Me, DisplayLayout.Bands(0).Columns(hit.ColumnIndex))
                Case DataGridViewHitTestType.None
                    Return Nothing
            End Select
            Return New UIElement(Me)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyLayout()
        End Sub

        Private Sub ApplyLayout()
            Dim layout = DisplayLayout
            If Not layout.Appearance.BackColor.IsEmpty Then _view.BackgroundColor = layout.Appearance.BackColor
            _view.RowHeadersVisible = layout.Override.RowSelectors <> DefaultableBoolean.False
            _view.ColumnHeadersDefaultCellStyle.Alignment = Alignment(layout.Override.HeaderAppearance.TextHAlign)
        End Sub

        Private Shared Function Alignment(ByVal align As HAlign) As DataGridViewContentAlignment
            Return If(align = HAlign.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft)
        End Function

        Private Function ExitEditMode(ByVal cancel As Boolean) As Boolean
            If Not _view.IsCurrentCellInEditMode Then Return False
            _cancelling = cancel
            Try
                Return _view.EndEdit()
            Finally
                _cancelling = False
            End Try
        End Function

        ''' <summary>
        ''' Raises KeyDown for a key pressed in the grid or its editor, before the grid acts on it.
        ''' Unless KeyDown set Handled, Enter then ends the edit keeping the text, Esc ends it
        ''' dropping the text, and F2 starts an edit; Enter and Esc do nothing else.
        ''' </summary>
        Private Function ProcessKey(ByVal keyData As Keys) As Boolean
            Dim key = keyData And Keys.KeyCode
            Dim editing = _view.IsCurrentCellInEditMode
            Dim e As New KeyEventArgs(keyData)
            OnKeyDown(e)
            If e.Handled Then Return True
            Select Case key
                Case Keys.Enter, Keys.Escape
                    If editing Then ExitEditMode(cancel:=key = Keys.Escape)
                    Return True
                Case Keys.F2
                    Return Not editing AndAlso PerformAction(UltraGridAction.EnterEditMode)
            End Select
            Return False
        End Function

        Private Sub View_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles _view.CellValueNeeded
            e.Value = CellValue(e.RowIndex, e.ColumnIndex)
        End Sub

        Private Sub View_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs) Handles _view.CellValuePushed
            If Not _cancelling Then CellValue(e.RowIndex, e.ColumnIndex) = e.Value
        End Sub

        Private Sub View_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles _view.CellBeginEdit
            Dim args As New CancelEventArgs(Not _entering)
            If _entering Then RaiseEvent BeforeEnterEditMode(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Private Sub View_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _view.CellEndEdit
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
        End Sub

        Private Sub View_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _view.CellDoubleClick
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                RaiseEvent DoubleClickCell(Me, New DoubleClickCellEventArgs(Rows(e.RowIndex).Cells(e.ColumnIndex)))
            End If
        End Sub

        Private Sub View_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _view.MouseClick
            OnMouseClick(e)
        End Sub

        ''' <summary>
        ''' Colours a cell: its column's CellAppearance (disabled colours first on a read-only column),
        ''' then Override.CellAppearance, Override.RowAppearance and the layout's Appearance; the
        ''' active cell takes Override.ActiveCellAppearance. Text alignment comes the same way.
        ''' </summary>
        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles _view.CellFormatting
            Dim columns = DisplayLayout.Bands(0).Columns
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= columns.Count Then Return
            Dim column = columns(e.ColumnIndex)
            Dim o = DisplayLayout.Override
            Dim looks = {column.CellAppearance, o.CellAppearance, o.RowAppearance, DisplayLayout.Appearance}
            Dim backs = looks.Select(Function(a) a.BackColor)
            Dim fores = looks.Select(Function(a) a.ForeColor)
            If column.CellActivation <> Activation.AllowEdit Then
                backs = {column.CellAppearance.BackColorDisabled}.Concat(backs)
                fores = {column.CellAppearance.ForeColorDisabled}.Concat(fores)
            End If
            With e.CellStyle
                .BackColor = Pick(backs, .BackColor)
                .ForeColor = Pick(fores, .ForeColor)
                .SelectionBackColor = Pick({o.ActiveCellAppearance.BackColor}, .SelectionBackColor)
                .SelectionForeColor = Pick({o.ActiveCellAppearance.ForeColor}, .SelectionForeColor)
                Dim align = looks.Select(Function(a) a.TextHAlign).FirstOrDefault(Function(h) h <> HAlign.Default)
                If align <> HAlign.Default Then .Alignment = Alignment(align)
            End With
        End Sub

        Private Shared Function Pick(ByVal colors As IEnumerable(Of Color), ByVal otherwise As Color) As Color
            Return colors.Concat({otherwise}).FirstOrDefault(Function(c) Not c.IsEmpty)
        End Function

        ''' <summary>The DataGridView underneath; it hands every key to the grid first.</summary>
        Private Class KeyView
            Inherits DataGridView

            Private ReadOnly _grid As UltraGrid

            Public Sub New(ByVal grid As UltraGrid)
                _grid = grid
            End Sub

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
                Return _grid.ProcessKey(keyData) OrElse MyBase.ProcessCmdKey(msg, keyData)
            End Function
        End Class
    End Class

End Namespace
