Imports System.IO
Imports System.Reflection
Imports Host

''' <summary>
''' What every form's tests need: a fresh sample flowsheet, the host window opened on a path
''' through the entry the program uses, controls found by name, the host's message lines and
''' launched views, and modal dialogs answered as a user would. A modal dialog that no answer was
''' armed for is closed at once and fails the test when the harness is disposed, so no test hangs.
''' </summary>
Public NotInheritable Class Harness
    Implements IDisposable

    Public Shared ReadOnly SampleFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.flowsheet")

    ''' <summary>The sample flowsheet, loaded afresh for this harness.</summary>
    Public ReadOnly Property Flowsheet As HostFlowsheet = FlowsheetFile.Load(SampleFile)
    Public ReadOnly Property Window As HostWindow
    ''' <summary>Every modal dialog seen, as "caption: message".</summary>
    Public ReadOnly Property Dialogs As New List(Of String)
    ''' <summary>A modal dialog still open this long after it came is closed, and the test fails.</summary>
    Public Property DialogTimeout As TimeSpan = TimeSpan.FromSeconds(10)

    Private ReadOnly _answers As New Queue(Of Answer)
    Private ReadOnly _problems As New List(Of String)
    Private ReadOnly _seen As New Dictionary(Of Form, DateTime)
    Private ReadOnly _watcher As New Timer With {.Interval = 50}

    Private Class Answer
        Public Button As String
        Public Fill As Action(Of Form)
    End Class

    Private Shared _active As Harness

    Public Sub New()
        ' One watcher at a time answers the dialogs.
        If _active IsNot Nothing Then Throw New InvalidOperationException("Dispose the previous harness first")
        _active = Me
        AddHandler _watcher.Tick, AddressOf Watch
        _watcher.Start()
    End Sub

    ''' <summary>Opens the host window on the object at path (the flowsheet when empty) and returns the embedded form, or Nothing.</summary>
    Public Function Open(Optional path As String = "") As Control
        _Window = HostWindow.Open(Flowsheet, path)
        Pump()
        Return EmbeddedForm
    End Function

    ''' <summary>The configure form FormFarm embedded, or Nothing.</summary>
    Public ReadOnly Property EmbeddedForm As Control
        Get
            Dim library = Window.Farm.GetType().Assembly
            Return Window.Farm.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Assembly Is library)
        End Get
    End Property

    ''' <summary>The control with this name on the host window (or under root); fails when there is none.</summary>
    Public Function Find(name As String, Optional root As Control = Nothing) As Control
        Dim found = If(root, Window).Controls.Find(name, True)
        If found.Length = 0 Then Throw New Xunit.Sdk.XunitException("No control named " & name)
        Return found(0)
    End Function

    Public ReadOnly Property Messages As List(Of String)
        Get
            Return Flowsheet.Application.Messages
        End Get
    End Property

    Public ReadOnly Property Views As List(Of String)
        Get
            Return Flowsheet.Application.Simulation.LaunchedViews
        End Get
    End Property

    ''' <summary>Host actions asked for (Initialize_Unit, UpdateVariables, AddBlock...).</summary>
    Public ReadOnly Property Calls As List(Of String)
        Get
            Return Flowsheet.Application.Calls
        End Get
    End Property

    ''' <summary>Processes window messages, for at least this long.</summary>
    Public Shared Sub Pump(Optional milliseconds As Integer = 0)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            System.Windows.Forms.Application.DoEvents()
            If DateTime.Now >= until Then Exit Do
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Arms the answer to the next modal dialog: fill runs on the dialog first, then the button
    ''' whose text (without "&amp;") or name is button is clicked. With button Nothing, fill ends
    ''' the dialog itself or, without fill, the dialog is closed.
    ''' </summary>
    Public Sub AnswerNext(button As String, Optional fill As Action(Of Form) = Nothing)
        _answers.Enqueue(New Answer With {.Button = button, .Fill = fill})
    End Sub

    ''' <summary>Arms the answer to an input box: types text, then clicks button.</summary>
    Public Sub AnswerInput(text As String, Optional button As String = "OK")
        AnswerNext(button, Sub(f) All(f).OfType(Of TextBox)().First().Text = text)
    End Sub

    ''' <summary>Arms the answer to a file dialog: types the file name, then clicks Open or Save.</summary>
    Public Sub AnswerFile(fileName As String)
        AnswerNext(Nothing, Sub(f)
                                All(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = fileName
                                All(f).OfType(Of Button)().First(Function(b) b.Visible AndAlso (b.Text = "Open" OrElse b.Text = "Save")).PerformClick()
                            End Sub)
    End Sub

    Private Sub Watch(sender As Object, e As EventArgs)
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim came As DateTime
            If _seen.TryGetValue(f, came) Then
                If DateTime.Now - came > DialogTimeout Then
                    _problems.Add("Still open after " & DialogTimeout.TotalSeconds & " s: " & DialogText(f))
                    _seen(f) = DateTime.Now
                    f.Close()
                End If
                Continue For
            End If
            _seen(f) = DateTime.Now
            ' A dialog hidden and shown again (an input box kept for reuse) is answered anew.
            AddHandler f.VisibleChanged, Sub(d, a) If Not DirectCast(d, Form).Visible Then _seen.Remove(DirectCast(d, Form))
            Dim text = DialogText(f)
            Dialogs.Add(text)
            Dim answer = If(_answers.Count > 0, _answers.Dequeue(), Nothing)
            If answer Is Nothing Then _problems.Add("Unanswered dialog: " & text)
            Dim dialog = f
            Later(Sub() Respond(dialog, answer, text))
        Next
    End Sub

    ''' <summary>
    ''' Runs the action from a one-shot timer of its own, so that a dialog the action opens runs its
    ''' modal loop while the watcher goes on ticking (Mono runs no timer tick or BeginInvoke inside
    ''' the same one).
    ''' </summary>
    Private Shared Sub Later(action As Action)
        Dim once As New Timer With {.Interval = 1}
        AddHandler once.Tick, Sub()
                                  once.Dispose()
                                  action()
                              End Sub
        once.Start()
    End Sub

    Private Sub Respond(f As Form, answer As Answer, text As String)
        Try
            If answer Is Nothing Then
                f.Close()
                Return
            End If
            If answer.Fill IsNot Nothing Then answer.Fill(f)
            If answer.Button Is Nothing Then
                If answer.Fill Is Nothing Then f.Close()
                Return
            End If
            Dim button = All(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Visible AndAlso (b.Text.Replace("&", "") = answer.Button OrElse b.Name = answer.Button))
            If button IsNot Nothing Then
                button.PerformClick()
                Return
            End If
            _problems.Add("No button " & answer.Button & " on: " & text)
        Catch ex As Exception
            _problems.Add("Answering " & text & ": " & ex.Message)
        End Try
        If f.Visible Then f.Close()
    End Sub

    ''' <summary>"caption: message" of a dialog (a message box's text, else its labels).</summary>
    Public Shared Function DialogText(f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim message = If(field IsNot Nothing, CStr(field.GetValue(f)),
            String.Join(" ", All(f).OfType(Of Label)().Where(Function(l) l.Visible AndAlso l.Text <> "").Select(Function(l) l.Text)))
        Return f.Text & ": " & message
    End Function

    ''' <summary>Calls a control's protected On&lt;Event&gt; method, as its window does on a user's input.</summary>
    Public Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Types text into a box, then presses key (Enter, Esc...) in it, as the user does.</summary>
    Public Shared Sub TypeKey(box As Control, text As String, key As Char)
        box.Text = text
        Raise(box, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    ''' <summary>Picks the list item with this text in a combo box, as the user does.</summary>
    Public Shared Sub Pick(combo As Control, text As String)
        With DirectCast(combo, ComboBox)
            .SelectedIndex = .Items.IndexOf(text)
        End With
    End Sub

    Public Shared Iterator Function All(root As Control) As IEnumerable(Of Control)
        For Each c As Control In root.Controls
            Yield c
            For Each d In All(c) : Yield d : Next
        Next
    End Function

    ''' <summary>Fails when a dialog came unanswered or an armed answer found no dialog.</summary>
    Public Sub AssertDialogsAnswered()
        Dim problems = _problems.Concat(_answers.Select(Function(a) "No dialog came for the answer " & If(a.Button, "(close)"))).ToList()
        _problems.Clear()
        _answers.Clear()
        If problems.Count > 0 Then Throw New Xunit.Sdk.XunitException(String.Join(Environment.NewLine, problems))
    End Sub

    ''' <summary>Closes every window and checks the dialogs.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            f.Dispose()
        Next
        Pump()
        _watcher.Dispose()
        _active = Nothing
        AssertDialogsAnswered()
    End Sub
End Class
