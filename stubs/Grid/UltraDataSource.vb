' Stand-in for the third-party grid's data source, which cannot be had here: it holds the values a grid shows.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinDataSource

    ''' <summary>Columns and rows of values; an UltraGrid bound to it shows and edits these values.</summary>
    Public Class UltraDataSource
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Band As New UltraDataBand
        Public ReadOnly Property Rows As New UltraDataRowsCollection

        ''' <summary>Drops every column and row.</summary>
        Public Sub Reset()
            Band.Columns.Clear()
            Rows.SetCount(0)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraDataBand
        Public ReadOnly Property Columns As New UltraDataColumnsCollection
    End Class

    Public Class UltraDataColumnsCollection
        Inherits Collection(Of UltraDataColumn)

        Public Overloads Function Add(ByVal key As String, ByVal dataType As Type) As UltraDataColumn
            Dim column As New UltraDataColumn(key, dataType)
            Add(column)
            Return column
        End Function
    End Class

    Public Class UltraDataColumn
        Friend Sub New(ByVal key As String, ByVal dataType As Type)
            Me.Key = key
            Me.DataType = dataType
        End Sub

        Public ReadOnly Property Key As String
        Public ReadOnly Property DataType As Type
    End Class

    Public Class UltraDataRowsCollection
        Private ReadOnly _rows As New List(Of Object())

        Public ReadOnly Property Count As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        ''' <summary>Adds empty rows or drops the last ones until there are count rows.</summary>
        Public Sub SetCount(ByVal count As Integer)
            If count < _rows.Count Then _rows.RemoveRange(count, _rows.Count - count)
            While _rows.Count < count
                _rows.Add(New Object() {})
            End While
        End Sub

        ''' <summary>The value in a row and column; Nothing when never set or out of range.</summary>
        Friend Property Value(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                If row < 0 OrElse row >= _rows.Count OrElse column >= _rows(row).Length Then Return Nothing
                Return _rows(row)(column)
            End Get
            Set(ByVal value As Object)
                Dim values = _rows(row)
                If column >= values.Length Then
                    ReDim Preserve values(column)
                    _rows(row) = values
                End If
                values(column) = value
            End Set
        End Property
    End Class

End Namespace
