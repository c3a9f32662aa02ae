' Stand-in for user32.dll's keybd_event, which cannot be had here: the key goes, as a key down or
' key up message, to the window procedure of the control that has the focus, as the keystroke it
' fakes would reach it. No character is made from it: under Mono the character of the key that was
' pressed still reaches the editor the grid opened, so making one here would type it twice.
Imports System.Reflection

Friend Module User32

    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101
    Private Const KEYEVENTF_KEYUP As Integer = &H2

    Public Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
        Dim target = Application.OpenForms.Cast(Of Form)().Select(Function(f) Focused(f)).FirstOrDefault(Function(c) c IsNot Nothing)
        If target Is Nothing Then Return
        Dim message = If((dwFlags And KEYEVENTF_KEYUP) <> 0, WM_KEYUP, WM_KEYDOWN)
        Dim m = System.Windows.Forms.Message.Create(target.Handle, message, New IntPtr(bVk), New IntPtr(CInt(bScan) << 16 Or 1))
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {m})
    End Sub

    ''' <summary>The control under root that has the focus, or Nothing.</summary>
    Private Function Focused(ByVal root As Control) As Control
        If root.Focused Then Return root
        For Each c As Control In root.Controls
            Dim found = Focused(c)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

End Module
