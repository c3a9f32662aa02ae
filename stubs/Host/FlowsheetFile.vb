' A plain stand-in for the simulator host: reads a flowsheet description file into the object model.
'
' THE FLOWSHEET FILE: one object or variable a line; "#" starts a comment; words are separated by
' blanks; a text holding blanks is quoted ("Reversible Flow Setter"). Names ignore case.
'
'   application Host 38.0                       Application.Name and .Version (else Host 1.0)
'   components Default N2 O2 H2O                a component list (the first one is the
'   componentset Ions Na Cl CounterIon            flowsheet's Componentlist); a component set
'                                                 has Properties.Componentlist(name).IsComponentSet
'   global Cyclic False                         a variable of Flowsheet.Global (options as for var)
'
'   # --- GasValve (Gas_Valve)                  a block's section starts with such a comment line
'   block GasValve gas_valve                    a block: name, type; the lines below, up to the
'                                                 next block, stream or layer line, belong to it
'   var Model_Type "Reversible Flow Setter" valid "Reversible Flow Setter|Non-Reversible Delay" param
'   var Cv 0.5 units "kmol/s/bar" spec Fixed lower 0 upper 10
'   array Y(*) 0.25                             an indexed family: every element, Y("N2") or Y(3),
'                                                 is made on first use with this value and options
'   array C(node,*) 0 spec Initial state        "node" marks the node index: Initialize_Unit copies
'                                                 node 1's values to nodes 2 to Nodes (the object's
'                                                 or its parent's Nodes variable)
'   array Part_Bal(*).q(node,*,*) 0             a dotted path makes sub-objects; an index in the
'                                                 middle only gives the arity (all elements alike)
'   var SolidComponentList Solids param         a variable whose value names a component list also
'                                                 answers .Components; an object without its own
'                                                 Componentlist has its parent's (at last the
'                                                 flowsheet's)
'   block GasBed gas_bed
'   var Number_Layers 2 param                   Layer.Count and Layer(i) follow this variable
'   layer gLayer                                the lines below describe every layer of the bed:
'   var Nodes 10 param                            GasBed.Layer(1), GasBed.Layer(2)... of type gLayer;
'                                                 a layer also answers its bed's parameters
'
'   stream G1 gas_Material_Connection GasFeed GasValve    a stream: name, type, from, to ("-": open)
'   var Source_Unit_Type "" param                          its variables follow as for a block
'
' A value is a quoted text, True or False, a whole number (Integer), a number (Double), or a bare
' word (text). Options after the value: valid "a|b|c", units U, spec S (Free by default), lower N,
' upper N, derivative N, param (a parameter), state (a state variable; else algebraic).
Imports System.IO
Imports System.Globalization

Public Module FlowsheetFile
    Public Function Load(path As String) As HostFlowsheet
        Return Parse(File.ReadAllLines(path), path)
    End Function

    Public Function Parse(lines As IList(Of String), Optional source As String = "flowsheet") As HostFlowsheet
        Dim rows = lines.Select(Function(l, i) New With {.Number = i + 1, .Words = Tokens(l)}).Where(Function(r) r.Words.Count > 0).ToList()
        Dim appRow = rows.FirstOrDefault(Function(r) Word(r.Words(0)) = "application")
        Dim app = If(appRow Is Nothing, New HostApplication("Host", "1.0"), New HostApplication(Word(appRow.Words(1)), Word(appRow.Words(2))))
        Dim fs = app.Simulation.Flowsheet
        Dim target As HostModel = Nothing, block As HostModel = Nothing
        Dim ends As New List(Of Tuple(Of HostStream, String, String))
        For Each r In rows
            Dim w = r.Words
            Try
                Select Case Word(w(0)).ToLowerInvariant()
                    Case "application"
                    Case "components", "componentset"
                        Dim list As New HostComponentList(Word(w(1)), Word(w(0)).ToLowerInvariant() = "componentset", w.Skip(2).Select(AddressOf Word))
                        If fs.Properties.Lists.Count = 0 Then fs.Componentlist.Value = list.Name
                        fs.Properties.Lists(list.Name) = list
                    Case "global"
                        AddVariable(fs.Global, w.Skip(1).ToList(), False)
                    Case "block"
                        block = New HostModel(fs, Nothing, Word(w(1)), Word(w(2)))
                        fs.Blocks.Add(block)
                        target = block
                    Case "stream"
                        Dim s As New HostStream(fs, Word(w(1)), Word(w(2)))
                        fs.Streams.Add(s)
                        ends.Add(Tuple.Create(s, Word(w(3)), Word(w(4))))
                        target = s : block = Nothing
                    Case "layer"
                        If block Is Nothing Then Throw New FormatException("layer outside a block")
                        Dim layer As New HostModel(fs, block, "Layer", Word(w(1))) With {.IsLayer = True}
                        block.Members("Layer") = New Family With {.Name = "Layer", .Owner = block, .Template = layer, .Arity = 1, .CountVariable = "Number_Layers"}
                        target = layer
                    Case "var", "array"
                        If target Is Nothing Then Throw New FormatException(Word(w(0)) & " outside a block or stream")
                        AddVariable(target, w.Skip(1).ToList(), Word(w(0)).ToLowerInvariant() = "array")
                    Case Else
                        Throw New FormatException("unknown line kind " & Word(w(0)))
                End Select
            Catch ex As Exception
                Throw New FormatException(source & " line " & r.Number & ": " & ex.Message, ex)
            End Try
        Next
        For Each e In ends
            e.Item1.Source = EndBlock(fs, e.Item1, e.Item2)
            e.Item1.Destination = EndBlock(fs, e.Item1, e.Item3)
        Next
        Return fs
    End Function

    Private Function EndBlock(fs As HostFlowsheet, stream As HostStream, name As String) As HostModel
        If name = "-" Then Return Nothing
        For Each b As HostModel In fs.Blocks
            If b.Name.Equals(name, StringComparison.OrdinalIgnoreCase) Then Return b
        Next
        Throw New FormatException("stream " & stream.Name & ": no block " & name)
    End Function

    ''' <summary>Words: path value options... (a path in the middle makes sub-objects).</summary>
    Private Sub AddVariable(target As HostModel, w As IList(Of String), isArray As Boolean)
        Dim segments = PathSyntax.Split(Word(w(0)))
        For Each s In segments.Take(segments.Count - 1)
            Dim m As Object = Nothing
            If Not target.Members.TryGetValue(s.Name, m) Then
                Dim sub1 As New HostModel(target.Flowsheet, target, s.Name, s.Name)
                m = If(s.Args.Length = 0, CObj(sub1), New Family With {.Name = s.Name, .Owner = target, .Template = sub1, .Arity = s.Args.Length})
                target.Members(s.Name) = m
            End If
            target = If(TypeOf m Is Family, DirectCast(DirectCast(m, Family).Template, HostModel), DirectCast(m, HostModel))
        Next
        Dim last = segments.Last()
        If isArray <> (last.Args.Length > 0) Then Throw New FormatException(If(isArray, "an array needs indices: ", "a var takes no indices: ") & Word(w(0)))
        Dim v As New HostVariable(target, last.Name, Value(w(1)))
        Dim i = 2
        While i < w.Count
            Select Case Word(w(i)).ToLowerInvariant()
                Case "valid" : v.ValidList.AddRange(Word(w(i + 1)).Split("|"c)) : i += 1
                Case "units" : v.Units = Word(w(i + 1)) : i += 1
                Case "spec" : v.Spec = Word(w(i + 1)) : i += 1
                Case "lower" : v.LowerBound = CDbl(Value(w(i + 1))) : i += 1
                Case "upper" : v.UpperBound = CDbl(Value(w(i + 1))) : i += 1
                Case "derivative" : v.Derivative = Value(w(i + 1)) : i += 1
                Case "param" : v.IsParameter = True
                Case "state" : v.IsStateVariable = True
                Case Else : Throw New FormatException("unknown option " & Word(w(i)))
            End Select
            i += 1
        End While
        If isArray Then
            Dim nodeFirst = last.Args(0).ToString().Equals("node", StringComparison.OrdinalIgnoreCase)
            target.Members(last.Name) = New Family With {.Name = last.Name, .Owner = target, .Template = v, .Arity = last.Args.Length, .NodeIndexed = nodeFirst}
        Else
            target.Members(last.Name) = v
        End If
    End Sub

    ''' <summary>The words of a line; a quoted word keeps its quotes (so "True" stays text).</summary>
    Private Function Tokens(line As String) As List(Of String)
        Dim words As New List(Of String)
        Dim word As New Text.StringBuilder
        Dim quoted = False
        For Each ch In line & " "
            If ch = """"c Then quoted = Not quoted
            If Not quoted AndAlso ch = "#"c Then Exit For
            If Not quoted AndAlso Char.IsWhiteSpace(ch) Then
                If word.Length > 0 Then words.Add(word.ToString())
                word.Clear()
            Else
                word.Append(ch)
            End If
        Next
        If quoted Then Throw New FormatException("unclosed quote: " & line)
        If word.Length > 0 Then words.Add(word.ToString())
        Return words
    End Function

    Private Function Word(token As String) As String
        If token.Length >= 2 AndAlso token.StartsWith("""") AndAlso token.EndsWith("""") Then Return token.Substring(1, token.Length - 2)
        Return token
    End Function

    Private Function Value(token As String) As Object
        If token.StartsWith("""") Then Return Word(token)
        If token.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return True
        If token.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return False
        Dim n As Integer, d As Double
        If Integer.TryParse(token, NumberStyles.Integer, CultureInfo.InvariantCulture, n) Then Return n
        If Double.TryParse(token, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        Return token
    End Function
End Module
