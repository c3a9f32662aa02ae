' A plain stand-in for the simulator host: its window, a message pane and FormFarm on one object.
Imports System.Reflection

''' <summary>
''' The host's configure window: FormFarm, made by its ProgId, on the flowsheet or on the object at
''' a path (block, stream or layer), above a pane of the Application.Msg lines.
''' </summary>
Public Class HostWindow
    Inherits Form

    Public Const FormFarmProgId As String = "SYBEREN380.FormFarm"

    Public ReadOnly Property Flowsheet As HostFlowsheet
    ''' <summary>The object FormFarm was given as its ControlContext.</summary>
    Public ReadOnly Property Context As Object
    Public ReadOnly Property Farm As Control
    Public ReadOnly Property MessagePane As New ListBox With {.Name = "Messages", .Dock = DockStyle.Bottom, .Height = 110, .IntegralHeight = False}

    ''' <summary>mono Host.exe &lt;flowsheet file&gt; [object path]</summary>
    <STAThread>
    Public Shared Sub Main(args As String())
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: Host.exe <flowsheet file> [object path]")
            Environment.Exit(2)
        End If
        Dim window As HostWindow
        Try
            window = Open(FlowsheetFile.Load(args(0)), If(args.Length > 1, args(1), ""))
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
            Console.Error.WriteLine(ex.Message)
            Environment.Exit(1)
            Return
        End Try
        System.Windows.Forms.Application.Run(window)
    End Sub

    ''' <summary>Opens and shows a window with FormFarm on the object at path (the flowsheet when empty).</summary>
    Public Shared Function Open(flowsheet As HostFlowsheet, Optional path As String = "") As HostWindow
        Dim window As New HostWindow(flowsheet, If(String.IsNullOrEmpty(path), flowsheet, flowsheet.Resolve(path)))
        window.Show()
        Return window
    End Function

    Private Sub New(flowsheet As HostFlowsheet, context As Object)
        Me.Flowsheet = flowsheet
        Me.Context = context
        Text = "Host - " & CStr(context.GetPath())
        ClientSize = New Size(640, 560)
        For Each line In flowsheet.Application.Messages : MessagePane.Items.Add(line) : Next
        AddHandler flowsheet.Application.MessageAdded, AddressOf AddMessage
        ' "<path>.Configure" views open another window (modal when asked) on that object.
        flowsheet.Application.Simulation.ConfigureHandler =
            Sub(target As Object, modal As Boolean)
                Dim window As New HostWindow(flowsheet, target)
                If modal Then window.ShowDialog() Else window.Show()
            End Sub
        Controls.Add(MessagePane)

        ' FormFarm fills a frame of its own, which it fits to the embedded form.
        Dim frame As New Panel With {.Name = "Frame", .Dock = DockStyle.Fill}
        Controls.Add(frame)
        frame.BringToFront()
        Dim ocx As Object = CreateByProgId(FormFarmProgId)
        Farm = DirectCast(ocx, Control)
        frame.Controls.Add(Farm)
        ' As the host does: the frame's handle, then the context, and only then the window is shown.
        ocx.OCXhWnd = Handle.ToInt32()
        ocx.ControlContext = context
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' FormFarm fills the frame as it opens, and on that resize fits the frame to its form.
        Farm.Dock = DockStyle.Fill
    End Sub

    Private Sub AddMessage(text As String)
        MessagePane.Items.Add(text)
        MessagePane.TopIndex = MessagePane.Items.Count - 1
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        RemoveHandler Flowsheet.Application.MessageAdded, AddressOf AddMessage
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>Creates a control library class by its ProgId, as the host does.</summary>
    Public Shared Function CreateByProgId(progId As String) As Object
        ' The library beside the host stands registered: load it so its ProgIds can be found.
        Try
            Assembly.Load("SYBEREN")
        Catch ex As IO.IOException
        End Try
        Try
            Return Interaction.CreateObject(progId)
        Catch ex As Exception
        End Try
        For Each asm In AppDomain.CurrentDomain.GetAssemblies()
            Dim types As Type()
            Try
                types = asm.GetTypes()
            Catch ex As ReflectionTypeLoadException
                types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
            End Try
            For Each t In types
                Dim id = t.GetCustomAttribute(Of Runtime.InteropServices.ProgIdAttribute)()
                If id IsNot Nothing AndAlso String.Equals(id.Value, progId, StringComparison.OrdinalIgnoreCase) Then Return Activator.CreateInstance(t)
            Next
        Next
        Throw New ArgumentException("No class has the ProgId " & progId)
    End Function
End Class
