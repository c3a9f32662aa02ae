' Stand-in for the third-party grid, which cannot be had here: its layout, columns, rows and cells.
Imports System.Collections.ObjectModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>The grid's settings. Those a DataGridView has the like of are applied; the rest are kept only.</summary>
    Public Class UltraGridLayout
        Friend Sub New(ByVal grid As UltraGrid)
            UIElement = New UIElement(grid)
            Bands = New ReadOnlyCollection(Of UltraGridBand)({New UltraGridBand()})
        End Sub

        Public Property Appearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public ReadOnly Property Override As New UltraGridOverride
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
        ''' <summary>One band: the data source's columns.</summary>
        Public ReadOnly Property Bands As ReadOnlyCollection(Of UltraGridBand)
        ''' <summary>The whole grid, to hit-test with ElementFromPoint.</summary>
        Public ReadOnly Property UIElement As UIElement
    End Class

    Public Class GroupByBox
        Public Property Appearance As New Appearance
        Public Property BandLabelAppearance As New Appearance
        Public Property PromptAppearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Hidden As Boolean
    End Class

    ''' <summary>
    ''' Defaults for every band. Applied: the cell, row and active-cell colours, the cell and header
    ''' text alignment and RowSelectors; the rest are kept only.
    ''' </summary>
    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As New Appearance
        Public Property ActiveRowAppearance As New Appearance
        Public Property CardAreaAppearance As New Appearance
        Public Property CellAppearance As New Appearance
        Public Property GroupByRowAppearance As New Appearance
        Public Property HeaderAppearance As New Appearance
        Public Property RowAppearance As New Appearance
        Public Property SelectedRowAppearance As New Appearance
        Public Property TemplateAddRowAppearance As New Appearance
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSwapping As AllowColSwapping
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSelectors As DefaultableBoolean
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeRow As SelectType
    End Class

    Public Class UltraGridBand
        Friend ReadOnly ColumnList As New List(Of UltraGridColumn)

        Public ReadOnly Property Columns As ReadOnlyCollection(Of UltraGridColumn)
            Get
                Return ColumnList.AsReadOnly()
            End Get
        End Property
    End Class

    ''' <summary>A column of the grid, shown by a DataGridView column.</summary>
    Public Class UltraGridColumn
        Private ReadOnly _valueType As Type
        Private _activation As Activation
        Private _style As ColumnStyle
        Friend View As DataGridViewColumn

        Friend Sub New(ByVal key As String, ByVal index As Integer, ByVal valueType As Type)
            Me.Key = key
            Me.Index = index
            _valueType = valueType
            Header = New ColumnHeader(Me, key)
            View = MakeView()
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Header As ColumnHeader
        Public ReadOnly Property CellAppearance As New Appearance

        ''' <summary>AllowEdit lets cells be edited; NoEdit and Disabled make them read-only, in the disabled colours if set.</summary>
        Public Property CellActivation As Activation
            Get
                Return _activation
            End Get
            Set(ByVal value As Activation)
                _activation = value
                ' Disabled only makes the column read-only in this stub; in the library a Disabled
                ' cell also cannot be activated or selected.
                View.ReadOnly = value <> Activation.AllowEdit
            End Set
        End Property

        ''' <summary>Button shows each cell's value on a button.</summary>
        Public Property Style As ColumnStyle
            Get
                Return _style
            End Get
            Set(ByVal value As ColumnStyle)
                If value = _style Then Return
                _style = value
                Dim old = View
                View = MakeView()
                View.Width = old.Width
                Dim grid = old.DataGridView
                If grid IsNot Nothing Then
                    grid.Columns.RemoveAt(Index)
                    grid.Columns.Insert(Index, View)
                End If
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return View.Width
            End Get
            Set(ByVal value As Integer)
                View.Width = value
            End Set
        End Property

        ''' <summary>The width that fits the column's values (in all rows: the grid's rows are few) and, if asked, its header.</summary>
        Public Function CalculateAutoResizeWidth(ByVal type As PerformAutoSizeType, ByVal includeHeader As Boolean) As Integer
            ' The type argument is ignored in this stub, so every row is measured; the library,
            ' given VisibleRows, measures only the rows in view.
            Dim fit = If(includeHeader, View.HeaderCell.PreferredSize.Width, 0)
            If View.DataGridView IsNot Nothing Then
                For Each row As DataGridViewRow In View.DataGridView.Rows
                    fit = Math.Max(fit, row.Cells(Index).PreferredSize.Width)
                Next
            End If
            Return fit
        End Function

        Private Function MakeView() As DataGridViewColumn
            Dim column As DataGridViewColumn = If(_style = ColumnStyle.Button,
                New DataGridViewButtonColumn(), New DataGridViewTextBoxColumn())
            column.Name = Key
            column.HeaderText = Header.Caption
            column.ValueType = _valueType
            column.ReadOnly = _activation <> Activation.AllowEdit
            column.SortMode = DataGridViewColumnSortMode.NotSortable
            Return column
        End Function
    End Class

    Public Class ColumnHeader
        Private ReadOnly _column As UltraGridColumn
        Private _caption As String

        Friend Sub New(ByVal column As UltraGridColumn, ByVal caption As String)
            _column = column
            _caption = caption
        End Sub

        ''' <summary>The header text; the column's key at first.</summary>
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If _column.View IsNot Nothing Then _column.View.HeaderText = value
            End Set
        End Property
    End Class

    ''' <summary>The grid's rows: one per data-source row.</summary>
    Public Class RowsCollection
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= _grid.View.RowCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
                ' Each call makes a new UltraGridRow, so two lookups of one row give different
                ' objects here, unlike the library, whose row objects persist and compare equal by
                ' reference.
                Return New UltraGridRow(_grid, index)
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Friend ReadOnly Grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid, ByVal index As Integer)
            Me.Grid = grid
            Me.Index = index
            Cells = New CellsCollection(Me)
        End Sub

        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Cells As CellsCollection
    End Class

    ''' <summary>A row's cells, by column index or key.</summary>
    Public Class CellsCollection
        Private ReadOnly _row As UltraGridRow

        Friend Sub New(ByVal row As UltraGridRow)
            _row = row
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return New UltraGridCell(_row, _row.Grid.DisplayLayout.Bands(0).Columns(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                Return New UltraGridCell(_row, _row.Grid.DisplayLayout.Bands(0).Columns.First(Function(c) c.Key = key))
            End Get
        End Property
    End Class

    Public Class UltraGridCell
        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property Column As UltraGridColumn

        ''' <summary>The value, kept in the data source.</summary>
        Public Property Value As Object
            Get
                Return Row.Grid.CellValue(Row.Index, Column.Index)
            End Get
            Set(ByVal value As Object)
                Row.Grid.CellValue(Row.Index, Column.Index) = value
            End Set
        End Property

        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Dim view = Row.Grid.View
                Return view.IsCurrentCellInEditMode AndAlso view.CurrentCellAddress = New Drawing.Point(Column.Index, Row.Index)
            End Get
        End Property

        ''' <summary>The caret position in the editor, while the cell is in edit mode.</summary>
        Public Property SelStart As Integer
            Get
                Dim editor = If(IsInEditMode, TryCast(Row.Grid.View.EditingControl, TextBoxBase), Nothing)
                Return If(editor Is Nothing, 0, editor.SelectionStart)
            End Get
            Set(ByVal value As Integer)
                Dim editor = If(IsInEditMode, TryCast(Row.Grid.View.EditingControl, TextBoxBase), Nothing)
                If editor IsNot Nothing Then editor.Select(value, 0)
            End Set
        End Property
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal layout As UltraGridLayout)
            Me.Layout = layout
        End Sub

        Public ReadOnly Property Layout As UltraGridLayout
    End Class

    Public Class DoubleClickCellEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal cell As UltraGridCell)
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Cell As UltraGridCell
    End Class

    ' Only the values the callers use; [Default] is that of a setting never made.
    Public Enum Activation : AllowEdit : NoEdit : Disabled : End Enum
    Public Enum ColumnStyle : [Default] : Button : End Enum
    Public Enum UltraGridAction : EnterEditMode : ExitEditMode : CancelRowUpdate : End Enum
    Public Enum PerformAutoSizeType : VisibleRows : End Enum
    Public Enum CellClickAction : [Default] : EditAndSelectText : CellSelect : End Enum
    Public Enum HeaderClickAction : [Default] : SortMulti : [Select] : End Enum
    Public Enum SelectType : [Default] : None : [Single] : End Enum
    Public Enum AllowAddNew : [Default] : No : End Enum
    Public Enum AllowColMoving : [Default] : NotAllowed : End Enum
    Public Enum AllowColSwapping : [Default] : NotAllowed : End Enum
    Public Enum ScrollBounds : [Default] : ScrollToFill : End Enum
    Public Enum ScrollStyle : [Default] : Immediate : End Enum
    Public Enum ViewStyleBand : [Default] : OutlookGroupBy : End Enum

End Namespace
