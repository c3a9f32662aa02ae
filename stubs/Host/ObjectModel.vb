' A plain stand-in for the simulator host: the object model the forms reach late-bound (no units converted).
Imports System.Dynamic

''' <summary>The host application: its name, version, message window and simulation.</summary>
Public Class HostApplication
    Public ReadOnly Property Name As String
    Public ReadOnly Property Version As String
    Public ReadOnly Property Simulation As HostSimulation
    ''' <summary>Every Msg line, in order.</summary>
    Public ReadOnly Property Messages As New List(Of String)
    ''' <summary>Host actions the forms asked for ("GasBed.Layer(1).Initialize_Unit", "UpdateVariables"...).</summary>
    Public ReadOnly Property Calls As New List(Of String)
    Public Event MessageAdded(text As String)

    Public Sub New(name As String, version As String)
        Me.Name = name
        Me.Version = version
        Simulation = New HostSimulation(Me)
    End Sub

    Public Sub Msg(text As Object)
        Dim line As String = CStr(text)
        Messages.Add(line)
        RaiseEvent MessageAdded(line)
    End Sub
End Class

''' <summary>The simulation: its flowsheet, run status and form views.</summary>
Public Class HostSimulation
    Public ReadOnly Property Application As HostApplication
    Public ReadOnly Property Flowsheet As HostFlowsheet
    Public Property Status As String = "Ready"
    ''' <summary>Every view name given to LaunchFormView, in order.</summary>
    Public ReadOnly Property LaunchedViews As New List(Of String)
    ''' <summary>Opens a host window on an object for "&lt;path&gt;.Configure" (object, modal).</summary>
    Public Property ConfigureHandler As Action(Of Object, Boolean)

    Friend Sub New(app As HostApplication)
        Application = app
        Flowsheet = New HostFlowsheet(app)
    End Sub

    Public Sub LaunchFormView(name As String, Optional modal As Boolean = False)
        LaunchedViews.Add(name)
        Const configure As String = ".Configure"
        If name.EndsWith(configure, StringComparison.OrdinalIgnoreCase) AndAlso ConfigureHandler IsNot Nothing Then
            ConfigureHandler.Invoke(Flowsheet.Resolve(name.Substring(0, name.Length - configure.Length)), modal)
        Else
            Application.Msg("Form view: " & name)
        End If
    End Sub
End Class

''' <summary>A component list of the flowsheet's properties.</summary>
Public Class HostComponentList
    Public ReadOnly Property Name As String
    Public ReadOnly Property IsComponentSet As Boolean
    Public ReadOnly Property Components As New HostCollection

    Public Sub New(name As String, isComponentSet As Boolean, components As IEnumerable(Of String))
        Me.Name = name
        Me.IsComponentSet = isComponentSet
        For Each c In components : Me.Components.Add(c) : Next
    End Sub
End Class

''' <summary>Flowsheet.Properties: the component lists.</summary>
Public Class HostProperties
    Friend ReadOnly Lists As New Dictionary(Of String, HostComponentList)(StringComparer.OrdinalIgnoreCase)

    Public Function Componentlist(name As String) As HostComponentList
        If Not Lists.ContainsKey(name) Then Throw New ArgumentException("No component list " & name)
        Return Lists(name)
    End Function

    Public ReadOnly Property ComponentListNames As HostCollection
        Get
            Dim names As New HostCollection
            For Each n In Lists.Keys : names.Add(n) : Next
            Return names
        End Get
    End Property
End Class

''' <summary>A host collection: enumerable, Count, and Item by 1-based position or by name.</summary>
Public Class HostCollection
    Implements IEnumerable

    Friend ReadOnly Items As New List(Of Object)

    Friend Sub Add(item As Object)
        Items.Add(item)
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Items.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(key As Object) As Object
        Get
            If TypeOf key Is String Then
                For Each o In Items
                    Dim name As String = If(TypeOf o Is HostModel, DirectCast(o, HostModel).Name, CStr(o))
                    If String.Equals(name, CStr(key), StringComparison.OrdinalIgnoreCase) Then Return o
                Next
                Throw New ArgumentException("No item named " & CStr(key))
            End If
            Return Items(CInt(key) - 1)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Items.GetEnumerator()
    End Function
End Class

''' <summary>The flowsheet: blocks, streams, globals, component lists and path resolution.</summary>
Public Class HostFlowsheet
    Public ReadOnly Property Application As HostApplication
    Public ReadOnly Property Blocks As New HostCollection
    Public ReadOnly Property Streams As New HostCollection
    Public ReadOnly Property Properties As New HostProperties
    ''' <summary>The flowsheet's component list; its value names one of Properties' lists.</summary>
    Public ReadOnly Property Componentlist As HostVariable
    Public ReadOnly Property [Global] As HostModel

    Friend Sub New(app As HostApplication)
        Application = app
        [Global] = New HostModel(Me, Nothing, "Global", "Global")
        Componentlist = New HostVariable(Nothing, "Componentlist", "") With {.Flowsheet = Me, .IsParameter = True}
    End Sub

    Public ReadOnly Property TypeName As String
        Get
            Return "flowsheet"
        End Get
    End Property

    Public Function GetPath() As String
        Return "Flowsheet"
    End Function

    ''' <summary>Resolves a path such as B1.Layer(1).Nodes, B1.Y("N2"), B1.Part_Bal(1).q(2,3,1) or Global.Cyclic.</summary>
    Public Function Resolve(path As String) As Object
        Dim segments = PathSyntax.Split(path)
        If segments.Count > 0 AndAlso segments(0).Name.Equals("Flowsheet", StringComparison.OrdinalIgnoreCase) AndAlso segments(0).Args.Length = 0 Then segments.RemoveAt(0)
        If segments.Count = 0 Then Return Me
        Dim current As Object = Nothing
        For i = 0 To segments.Count - 1
            Dim s = segments(i)
            If i = 0 Then
                current = FindObject(s.Name)
                If current IsNot Nothing AndAlso s.Args.Length > 0 Then current = Nothing
            ElseIf TypeOf current Is HostModel Then
                current = DirectCast(current, HostModel).GetMember(s.Name, s.Args)
            Else
                current = Nothing
            End If
            If current Is Nothing Then Throw New ArgumentException("Cannot resolve " & path)
        Next
        Return current
    End Function

    Private Function FindObject(name As String) As HostModel
        If name.Equals("Global", StringComparison.OrdinalIgnoreCase) Then Return [Global]
        For Each o As HostModel In Blocks.Items.Concat(Streams.Items)
            If o.Name.Equals(name, StringComparison.OrdinalIgnoreCase) Then Return o
        Next
        Return Nothing
    End Function

    Public Sub UpdateVariables()
        Application.Calls.Add("UpdateVariables")
    End Sub

    Public Sub DisableIncrementalUpdate()
        Application.Calls.Add("DisableIncrementalUpdate")
    End Sub

    Public Sub EnableIncrementalUpdate()
        Application.Calls.Add("EnableIncrementalUpdate")
    End Sub

    ''' <summary>"&lt;path&gt;.~": the direct variables of the object at path (family elements made so far).</summary>
    Public Function FindMatchingVariables(pattern As String) As HostCollection
        If Not pattern.EndsWith(".~") Then Throw New NotSupportedException("Only <path>.~ patterns: " & pattern)
        Dim found As New HostCollection
        For Each v In DirectCast(Resolve(pattern.Substring(0, pattern.Length - 2)), HostModel).DirectVariables()
            found.Add(v)
        Next
        Return found
    End Function

    Public Function IsValidBlockName(name As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(name, "^[A-Za-z][A-Za-z0-9_]*$") AndAlso FindObject(name) Is Nothing
    End Function

    Public Function AddBlock(typeName As String, name As String) As HostModel
        If Not IsValidBlockName(name) Then Throw New ArgumentException("Invalid block name " & name)
        Dim block As New HostModel(Me, Nothing, name, typeName)
        Blocks.Add(block)
        Application.Calls.Add("AddBlock " & typeName & " " & name)
        Return block
    End Function
End Class

''' <summary>A stream's port: its Parent is the block at that end.</summary>
Public Class HostPort
    Public ReadOnly Property Parent As HostModel

    Friend Sub New(parent As HostModel)
        Me.Parent = parent
    End Sub
End Class

''' <summary>
''' A block, stream, bed layer, sub-object (Part_Bal(1)) or the globals. Its variables, indexed
''' variable families and sub-objects are data, reached as members by name (any case), with or
''' without arguments; an unknown name throws MissingMemberException.
''' </summary>
Public Class HostModel
    Inherits DynamicObject

    Friend ReadOnly Flowsheet As HostFlowsheet
    Friend Parent As HostModel
    ''' <summary>Name within the parent: "B1", "Layer(2)", "Part_Bal(1)".</summary>
    Friend Name As String
    Private ReadOnly _typeName As String
    ''' <summary>A bed layer: it also answers the parameters of its bed (the host's external parameters).</summary>
    Friend IsLayer As Boolean
    ''' <summary>Variables (HostVariable), sub-objects (HostModel) and indexed families (Family).</summary>
    Friend ReadOnly Members As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(flowsheet As HostFlowsheet, parent As HostModel, name As String, typeName As String)
        Me.Flowsheet = flowsheet
        Me.Parent = parent
        Me.Name = name
        _typeName = typeName
    End Sub

    Public ReadOnly Property TypeName As String
        Get
            Return _typeName
        End Get
    End Property

    Public Function GetPath() As String
        Return If(Parent Is Nothing, Name, Parent.GetPath() & "." & Name)
    End Function

    Public ReadOnly Property Application As HostApplication
        Get
            Return Flowsheet.Application
        End Get
    End Property

    ''' <summary>Copies node 1's values to the other nodes (up to Nodes) of the node-indexed variables.</summary>
    Public Sub Initialize_Unit()
        Application.Calls.Add(GetPath() & ".Initialize_Unit")
        CopyFirstNode(NodeCount())
    End Sub

    Public Sub DisableIncrementalUpdate()
        Application.Calls.Add(GetPath() & ".DisableIncrementalUpdate")
    End Sub

    Public Sub EnableIncrementalUpdate()
        Application.Calls.Add(GetPath() & ".EnableIncrementalUpdate")
    End Sub

    Public Overrides Function TryInvokeMember(binder As InvokeMemberBinder, args() As Object, ByRef result As Object) As Boolean
        result = GetMember(binder.Name, args)
        Return result IsNot Nothing
    End Function

    Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
        result = GetMember(binder.Name, New Object() {})
        Return result IsNot Nothing
    End Function

    ''' <summary>The member by name and arguments, or Nothing when there is none.</summary>
    Friend Function GetMember(name As String, args() As Object) As Object
        Dim member As Object = Nothing
        If Not Members.TryGetValue(name, member) Then
            ' Every block, stream and layer has the component list of its parent, at last the flowsheet's.
            If name.Equals("Componentlist", StringComparison.OrdinalIgnoreCase) Then
                Return If(Parent Is Nothing, Flowsheet.Componentlist, Parent.GetMember(name, args))
            End If
            Dim outer = If(IsLayer AndAlso args.Length = 0, TryCast(Parent.GetMember(name, args), HostVariable), Nothing)
            Return If(outer IsNot Nothing AndAlso outer.IsParameter, outer, Nothing)
        End If
        If TypeOf member Is Family Then
            Dim f = DirectCast(member, Family)
            Return If(args.Length = 0, f.List(), f.Element(args))
        End If
        If args.Length > 0 Then Throw New ArgumentException(GetPath() & "." & name & " takes no index")
        Return member
    End Function

    Friend Function CloneAs(parent As HostModel, name As String) As HostModel
        Dim copy As New HostModel(Flowsheet, parent, name, _typeName) With {.IsLayer = IsLayer}
        For Each kv In Members
            Dim m As Object = kv.Value
            If TypeOf m Is HostVariable Then
                copy.Members(kv.Key) = DirectCast(m, HostVariable).CloneAs(copy, kv.Key)
            ElseIf TypeOf m Is HostModel Then
                copy.Members(kv.Key) = DirectCast(m, HostModel).CloneAs(copy, kv.Key)
            Else
                copy.Members(kv.Key) = DirectCast(m, Family).CloneFor(copy)
            End If
        Next
        Return copy
    End Function

    ''' <summary>Scalar variables and the variable family elements made so far.</summary>
    Friend Iterator Function DirectVariables() As IEnumerable(Of HostVariable)
        For Each m In Members.Values
            If TypeOf m Is HostVariable Then Yield DirectCast(m, HostVariable)
            If TypeOf m Is Family AndAlso TypeOf DirectCast(m, Family).Template Is HostVariable Then
                For Each e In DirectCast(m, Family).Elements.Values : Yield DirectCast(e, HostVariable) : Next
            End If
        Next
    End Function

    Private Function NodeCount() As Integer
        Dim nodes As Object = Nothing
        If Members.TryGetValue("Nodes", nodes) AndAlso TypeOf nodes Is HostVariable Then Return CInt(DirectCast(nodes, HostVariable).Value)
        Return If(Parent Is Nothing, 0, Parent.NodeCount())
    End Function

    Private Sub CopyFirstNode(nodes As Integer)
        For Each m In Members.Values.ToList()
            If TypeOf m Is HostModel Then DirectCast(m, HostModel).CopyFirstNode(nodes)
            If TypeOf m Is Family Then
                Dim f = DirectCast(m, Family)
                If TypeOf f.Template Is HostModel Then
                    For Each e In f.Elements.Values.ToList() : DirectCast(e, HostModel).CopyFirstNode(nodes) : Next
                ElseIf f.NodeIndexed Then
                    f.CopyFirstNode(nodes)
                End If
            End If
        Next
    End Sub
End Class

''' <summary>A stream: a model with its two ends.</summary>
Public Class HostStream
    Inherits HostModel

    Friend Source As HostModel
    Friend Destination As HostModel

    Friend Sub New(flowsheet As HostFlowsheet, name As String, typeName As String)
        MyBase.New(flowsheet, Nothing, name, typeName)
    End Sub

    Public ReadOnly Property InputConnected As Boolean
        Get
            Return Source IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property OutputConnected As Boolean
        Get
            Return Destination IsNot Nothing
        End Get
    End Property

    ''' <summary>The upstream end: its Parent is the block the stream leaves.</summary>
    Public ReadOnly Property InputBlockPort As HostPort
        Get
            If Source Is Nothing Then Throw New InvalidOperationException(Name & " has no input connection")
            Return New HostPort(Source)
        End Get
    End Property

    ''' <summary>The downstream end: its Parent is the block the stream enters.</summary>
    Public ReadOnly Property OutputBlockPort As HostPort
        Get
            If Destination Is Nothing Then Throw New InvalidOperationException(Name & " has no output connection")
            Return New HostPort(Destination)
        End Get
    End Property
End Class

''' <summary>
''' An indexed family (Y(*), C(node,*), Part_Bal(*), Layer(*)): its elements are copies of one
''' template, a variable or a sub-object, made on first access with any index set.
''' </summary>
Friend Class Family
    Public Name As String
    Public Owner As HostModel
    Public Template As Object
    Public Arity As Integer
    ''' <summary>The first index is the node (Initialize_Unit copies node 1 to the others).</summary>
    Public NodeIndexed As Boolean
    ''' <summary>The owner's variable giving the element count (Number_Layers for Layer); else the elements made.</summary>
    Public CountVariable As String
    Public ReadOnly Elements As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _args As New Dictionary(Of String, Object())(StringComparer.OrdinalIgnoreCase)

    Public Function CloneFor(owner As HostModel) As Family
        Dim t As Object = If(TypeOf Template Is HostVariable,
            DirectCast(Template, HostVariable).CloneAs(owner, Name),
            DirectCast(Template, HostModel).CloneAs(owner, Name))
        Return New Family With {.Name = Name, .Owner = owner, .Template = t, .Arity = Arity, .NodeIndexed = NodeIndexed, .CountVariable = CountVariable}
    End Function

    Public Function Element(args() As Object) As Object
        If args.Length <> Arity Then Throw New ArgumentException(Owner.GetPath() & "." & Name & " takes " & Arity & " indices")
        If CountVar() IsNot Nothing AndAlso (CInt(args(0)) < 1 OrElse CInt(args(0)) > Count()) Then
            Throw New IndexOutOfRangeException(Owner.GetPath() & "." & Name & "(" & CStr(args(0)) & ")")
        End If
        Dim key = PathSyntax.IndexText(args)
        Dim e As Object = Nothing
        If Not Elements.TryGetValue(key, e) Then
            Dim elementName = Name & "(" & key & ")"
            e = If(TypeOf Template Is HostVariable,
                DirectCast(Template, HostVariable).CloneAs(Owner, elementName),
                DirectCast(Template, HostModel).CloneAs(Owner, elementName))
            Elements(key) = e
            _args(key) = args
        End If
        Return e
    End Function

    Private Function CountVar() As HostVariable
        Dim v As Object = Nothing
        If CountVariable IsNot Nothing AndAlso Owner.Members.TryGetValue(CountVariable, v) Then Return TryCast(v, HostVariable)
        Return Nothing
    End Function

    Public Function Count() As Integer
        Return If(CountVar() Is Nothing, Elements.Count, CInt(CountVar().Value))
    End Function

    ''' <summary>With no index: Count and the elements (1 to Count for a counted family).</summary>
    Public Function List() As HostCollection
        Dim items As New HostCollection
        If CountVar() IsNot Nothing Then
            For i = 1 To Count() : items.Add(Element(New Object() {i})) : Next
        Else
            For Each e In Elements.Values : items.Add(e) : Next
        End If
        Return items
    End Function

    Public Sub CopyFirstNode(nodes As Integer)
        Dim rests As New Dictionary(Of String, Object())
        For Each a In _args.Values
            Dim rest = a.Skip(1).ToArray()
            rests(PathSyntax.IndexText(rest)) = rest
        Next
        If nodes = 0 Then nodes = _args.Values.Max(Function(a) CInt(a(0)))
        For Each rest In rests.Values
            Dim first = DirectCast(Element({CObj(1)}.Concat(rest).ToArray()), HostVariable)
            For n = 2 To nodes
                DirectCast(Element({CObj(n)}.Concat(rest).ToArray()), HostVariable).Value = first.Value
            Next
        Next
    End Sub
End Class

''' <summary>A variable or parameter. It holds what it is given; a unit of measure argument is ignored.</summary>
Public Class HostVariable
    Friend Owner As HostModel
    Friend Flowsheet As HostFlowsheet
    Private _name As String
    Private _value As Object

    Public Property Spec As String = "Free"
    Public Property Derivative As Object = 0.0
    Public Property Units As String = ""
    Public Property IsParameter As Boolean
    Public Property IsStateVariable As Boolean
    Friend ValidList As New List(Of String)
    Friend LowerBound As Double = -1.0E+20
    Friend UpperBound As Double = 1.0E+20

    Friend Sub New(owner As HostModel, name As String, value As Object)
        Me.Owner = owner
        _name = name
        _value = value
        If owner IsNot Nothing Then Flowsheet = owner.Flowsheet
    End Sub

    Public Property Value(Optional uom As Object = Nothing) As Object
        Get
            Return _value
        End Get
        Set(v As Object)
            _value = v
        End Set
    End Property

    Public ReadOnly Property IsAlgebraicVariable As Boolean
        Get
            Return Not IsParameter AndAlso Not IsStateVariable
        End Get
    End Property

    Public ReadOnly Property ValidValues As HostCollection
        Get
            Dim values As New HostCollection
            For Each v In ValidList : values.Add(v) : Next
            Return values
        End Get
    End Property

    Public ReadOnly Property Lower(Optional uom As Object = Nothing) As Double
        Get
            Return LowerBound
        End Get
    End Property

    Public ReadOnly Property Upper(Optional uom As Object = Nothing) As Double
        Get
            Return UpperBound
        End Get
    End Property

    ''' <summary>The full path from the flowsheet: "B1.Y(""N2"")".</summary>
    Public ReadOnly Property Name As String
        Get
            Return GetPath()
        End Get
    End Property

    Public Function GetPath() As String
        Return If(Owner Is Nothing, _name, Owner.GetPath() & "." & _name)
    End Function

    ''' <summary>For a component list variable: the components of the list its value names.</summary>
    Public ReadOnly Property Components As HostCollection
        Get
            If Flowsheet.Properties.Lists.ContainsKey(CStr(_value)) Then Return Flowsheet.Properties.Lists(CStr(_value)).Components
            Return New HostCollection
        End Get
    End Property

    Friend Function CloneAs(owner As HostModel, name As String) As HostVariable
        Dim copy = DirectCast(MemberwiseClone(), HostVariable)
        copy.Owner = owner
        copy._name = name
        copy.ValidList = New List(Of String)(ValidList)
        Return copy
    End Function
End Class

''' <summary>The path syntax: segments Name or Name(i, "x", ...) separated by dots.</summary>
Friend Module PathSyntax
    Friend Class Segment
        Public Name As String
        Public Args As Object() = {}
    End Class

    Public Function Split(path As String) As List(Of Segment)
        Dim segments As New List(Of Segment)
        Dim part As New Text.StringBuilder
        Dim depth = 0, quoted = False
        For Each ch In path & "."
            If ch = """"c Then quoted = Not quoted
            If Not quoted Then
                If ch = "("c Then depth += 1
                If ch = ")"c Then depth -= 1
                If ch = "."c AndAlso depth = 0 Then
                    If part.Length > 0 Then segments.Add(ParseSegment(part.ToString().Trim()))
                    part.Clear()
                    Continue For
                End If
            End If
            part.Append(ch)
        Next
        Return segments
    End Function

    Private Function ParseSegment(text As String) As Segment
        Dim open = text.IndexOf("("c)
        If open < 0 Then Return New Segment With {.Name = text}
        Dim args As New List(Of Object)
        For Each a In SplitArgs(text.Substring(open + 1, text.LastIndexOf(")"c) - open - 1))
            args.Add(ParseIndex(a))
        Next
        Return New Segment With {.Name = text.Substring(0, open).Trim(), .Args = args.ToArray()}
    End Function

    Public Function SplitArgs(text As String) As List(Of String)
        Dim parts As New List(Of String)
        Dim part As New Text.StringBuilder
        Dim quoted = False
        For Each ch In text & ","
            If ch = """"c Then quoted = Not quoted
            If ch = ","c AndAlso Not quoted Then
                parts.Add(part.ToString().Trim())
                part.Clear()
            Else
                part.Append(ch)
            End If
        Next
        Return parts
    End Function

    ''' <summary>A quoted index is text; a whole number is an Integer; anything else stays text.</summary>
    Public Function ParseIndex(text As String) As Object
        If text.Length >= 2 AndAlso text.StartsWith("""") AndAlso text.EndsWith("""") Then Return text.Substring(1, text.Length - 2)
        Dim n As Integer
        If Integer.TryParse(text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, n) Then Return n
        Return text
    End Function

    ''' <summary>The indices as written in a path: 1,"N2" (text quoted, whole numbers plain).</summary>
    Public Function IndexText(args() As Object) As String
        Return String.Join(",", args.Select(Function(a) If(TypeOf a Is String, """" & CStr(a) & """",
            Convert.ToString(If(Information.IsNumeric(a) AndAlso CDbl(a) = Math.Floor(CDbl(a)), CObj(CLng(a)), a), Globalization.CultureInfo.InvariantCulture))))
    End Function
End Module
