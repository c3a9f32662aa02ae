' Stand-in for the third-party grid, which cannot be had here: its look and hit-test types.
Imports System.Drawing

Namespace Infragistics.Win

    ''' <summary>The look of a grid part. The grid applies the colours and TextHAlign; the rest is kept only.</summary>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorDisabled As Color
        Public Property ForeColor As Color
        Public Property ForeColorDisabled As Color
        Public Property BorderColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property TextTrimming As TextTrimming
        Public Property TextHAlign As HAlign

        ''' <summary>TextHAlign by name, such as "Left".</summary>
        Public Property TextHAlignAsString As String
            Get
                Return TextHAlign.ToString()
            End Get
            Set(ByVal value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property
    End Class

    ''' <summary>A part of the grid on screen (the grid, a cell, a column header) and what it shows.</summary>
    Public Class UIElement
        Private ReadOnly _grid As UltraWinGrid.UltraGrid
        Private ReadOnly _contexts As Object()

        Friend Sub New(ByVal grid As UltraWinGrid.UltraGrid, ByVal ParamArray contexts As Object())
            _grid = grid
            _contexts = contexts
        End Sub

        ''' <summary>The element under a point in grid coordinates, or Nothing past the grid's cells and headers.</summary>
        Public Function ElementFromPoint(ByVal point As Point) As UIElement
            Return _grid.ElementAt(point)
        End Function

        ''' <summary>The cell, row or column of the given type that this element shows, or Nothing.</summary>
        Public Function GetContext(ByVal type As Type) As Object
            Return _contexts.FirstOrDefault(Function(c) type.IsInstanceOfType(c))
        End Function
    End Class

    ' Only the values the callers use; [Default] is that of a setting never made.
    Public Enum HAlign : [Default] : Left : Center : End Enum
    Public Enum DefaultableBoolean : [Default] : [True] : [False] : End Enum
    Public Enum UIElementBorderStyle : [Default] : Solid : Dotted : End Enum
    Public Enum GradientStyle : [Default] : Vertical : Horizontal : End Enum
    Public Enum GradientAlignment : [Default] : Element : End Enum
    Public Enum TextTrimming : [Default] : EllipsisCharacter : End Enum
    Public Enum HeaderStyle : [Default] : WindowsXPCommand : End Enum

End Namespace
