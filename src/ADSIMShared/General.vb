Option Strict Off
Option Explicit On

Imports System.IO

Namespace Global.ADSIMShared

    ''' <summary>
    ''' Helpers shared by the configure forms: error reporting, combo loading, help, number
    ''' formatting, node profile interpolation and the window calls FormFarm makes.
    ''' </summary>
    Public Module General

        ''' <summary>
        ''' Tells the user the current error and the procedure it came from. Called inside a Catch
        ''' or an On Error handler, where Err holds the error.
        ''' </summary>
        Public Sub DisplayError(ByVal procName As String)
            Try
                MsgBox("Error " & Err.Number & " in " & procName & ":" & vbCrLf & Err.Description, _
                    MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Fills the combo with the variable's valid values and selects the one equal to its value,
        ''' ignoring case, in one step so no other item is selected on the way.
        ''' </summary>
        Public Sub LoadValidValues(ByVal combo As ComboBox, ByVal variable As Object)
            Dim current As String = CStr(variable.Value)
            combo.Items.Clear()
            For Each validValue As Object In variable.ValidValues
                combo.Items.Add(CStr(validValue))
            Next
            ' Looked up once all are in, since a sorted combo places each item by its text.
            Dim index As Integer = combo.FindStringExact(current)
            If index >= 0 Then
                combo.SelectedIndex = index
            Else
                combo.Text = current
            End If
        End Sub

        ''' <summary>
        ''' Opens topic helpId of the help file in the help window helpWin. The help file is looked
        ''' for beside this library; when it is not installed the host's message window says so.
        ''' </summary>
        Public Sub CallHelp2(ByVal context As Object, ByVal helpFile As String, ByVal helpId As Integer, ByVal helpWin As String)
            Dim path As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(GetType(General).Assembly.Location), helpFile & ".chm")
            If File.Exists(path) Then
                Help.ShowHelp(Nothing, path & ">" & helpWin, HelpNavigator.TopicId, CStr(helpId))
            Else
                context.Application.Msg("Help topic " & helpId & " (" & helpFile & ".chm>" & helpWin & ") is not installed.")
            End If
        End Sub

        ''' <summary>The value rounded to sigFigs significant figures.</summary>
        Public Function SigFigFormat(ByVal sigFigs As Integer, ByVal value As Object) As String
            Return CDbl(value).ToString("G" & sigFigs)
        End Function

        ''' <summary>
        ''' Natural cubic spline through the points of known (rows 1 to UBound, column 1 x rising,
        ''' column 2 y), evaluated at the x of each row of target into its column 2. False when the
        ''' points cannot make a spline: fewer than two, or x not rising.
        ''' </summary>
        Public Function CubicSpline(ByVal known(,) As Double, ByVal target(,) As Double) As Boolean
            Dim n As Integer = UBound(known, 1)
            If n < 2 Then Return False
            Dim h(n), alpha(n), l(n), mu(n), z(n), c(n + 1), b(n), d(n) As Double
            Dim i As Integer
            For i = 1 To n - 1
                h(i) = known(i + 1, 1) - known(i, 1)
                If h(i) <= 0 Then Return False
            Next
            For i = 2 To n - 1
                alpha(i) = 3 / h(i) * (known(i + 1, 2) - known(i, 2)) - 3 / h(i - 1) * (known(i, 2) - known(i - 1, 2))
            Next
            l(1) = 1
            For i = 2 To n - 1
                l(i) = 2 * (known(i + 1, 1) - known(i - 1, 1)) - h(i - 1) * mu(i - 1)
                mu(i) = h(i) / l(i)
                z(i) = (alpha(i) - h(i - 1) * z(i - 1)) / l(i)
            Next
            For i = n - 1 To 1 Step -1
                c(i) = z(i) - mu(i) * c(i + 1)
                b(i) = (known(i + 1, 2) - known(i, 2)) / h(i) - h(i) * (c(i + 1) + 2 * c(i)) / 3
                d(i) = (c(i + 1) - c(i)) / (3 * h(i))
            Next
            For k As Integer = 1 To UBound(target, 1)
                Dim x As Double = target(k, 1)
                i = 1
                Do While i < n - 1 AndAlso x > known(i + 1, 1)
                    i += 1
                Loop
                Dim dx As Double = x - known(i, 1)
                target(k, 2) = known(i, 2) + dx * (b(i) + dx * (c(i) + dx * d(i)))
            Next
            Return True
        End Function

        ''' <summary>The handle of the window that holds the control with this handle.</summary>
        Public Function GetOCXWhWnd(ByVal hWnd As Integer) As Integer
            Return Control.FromHandle(New IntPtr(hWnd)).FindForm().Handle.ToInt32()
        End Function

        Public Function GetParent(ByVal handle As IntPtr) As IntPtr
            Return Control.FromHandle(handle).Parent.Handle
        End Function

        ''' <summary>
        ''' Resizes the top window by as much as the parent's client area differs from the size
        ''' asked, so the parent's client area then fits it.
        ''' </summary>
        Public Sub FitOCXWin(ByVal parent As IntPtr, ByVal width As Integer, ByVal height As Integer)
            Dim container As Control = Control.FromHandle(parent)
            Dim window As Control = container.TopLevelControl
            window.Size = New Size(window.Width + width - container.ClientSize.Width, _
                                   window.Height + height - container.ClientSize.Height)
        End Sub

        Public Sub SetWindowText(ByVal hWnd As Integer, ByVal text As String)
            Control.FromHandle(New IntPtr(hWnd)).Text = text
        End Sub

        ''' <summary>Puts the image of the window with this handle on the clipboard.</summary>
        Public Sub CopyWindow(ByVal hWnd As Integer)
            ' Not disposed: Mono's clipboard keeps the image and reads it only when it is asked for.
            Clipboard.SetImage(WindowImage(hWnd))
        End Sub

        ''' <summary>
        ''' What the window with this handle shows, taken from the screen: under Mono DrawToBitmap
        ''' paints only the window's own background, not its child controls.
        ''' </summary>
        Friend Function WindowImage(ByVal hWnd As Integer) As Bitmap
            Dim window As Control = Control.FromHandle(New IntPtr(hWnd))
            Dim image As New Bitmap(window.Width, window.Height)
            Using g As Graphics = Graphics.FromImage(image)
                g.CopyFromScreen(window.PointToScreen(Point.Empty), Point.Empty, window.Size)
            End Using
            Return image
        End Function

    End Module

    ''' <summary>The buttons of the node dialog, in the order of its Command1 indexes.</summary>
    Public Enum commands As Short
        ocafOneToAll = 0
        ocafInterpolate = 1
        ocafCancel = 2
    End Enum

End Namespace
