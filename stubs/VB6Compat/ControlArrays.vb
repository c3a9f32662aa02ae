' Stand-in for the control arrays of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which Mono lacks: only the members the forms use.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Controls kept by a sparse Short index; For Each gives them in index order.</summary>
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize, IEnumerable

        ''' <summary>
        ''' The library's BaseControlArray is not built on a SortedDictionary; here a missing index
        ''' in Item throws KeyNotFoundException.
        ''' </summary>
        Private ReadOnly items As New SortedDictionary(Of Short, T)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return items(index)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As T, ByVal index As Short)
            If items.ContainsValue(o) Then items.Remove(GetIndex(o))
            items(index) = o
            HookUpEvents(o)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each pair In items
                If pair.Value Is o Then Return pair.Key
            Next
            Throw New ArgumentException("The control is not a member of this array.")
        End Function

        Protected MustOverride Sub HookUpEvents(ByVal o As T)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.Values.GetEnumerator()
        End Function
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides Sub HookUpEvents(ByVal o As Button)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        ''' <summary>
        ''' This stub hooks no events, so this LabelArray never raises any, unlike the compatibility
        ''' library's LabelArray, which forwards its labels' events such as Click.
        ''' </summary>
        Protected Overrides Sub HookUpEvents(ByVal o As Label)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        ''' <summary>
        ''' This stub also hooks nothing, unlike the library's GroupBoxArray, which forwards its
        ''' group boxes' events.
        ''' </summary>
        Protected Overrides Sub HookUpEvents(ByVal o As GroupBox)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)
        Public Event SelectedIndexChanged As EventHandler
        Public Event DropDown As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides Sub HookUpEvents(ByVal o As ComboBox)
            AddHandler o.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(s, e)
            AddHandler o.DropDown, Sub(s, e) RaiseEvent DropDown(s, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Event CheckStateChanged As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides Sub HookUpEvents(ByVal o As CheckBox)
            AddHandler o.CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides Sub HookUpEvents(ByVal o As TextBox)
            AddHandler o.Enter, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler o.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            AddHandler o.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
        End Sub
    End Class

End Namespace
