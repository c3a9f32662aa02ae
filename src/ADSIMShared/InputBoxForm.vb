Option Strict Off
Option Explicit On

Namespace Global.ADSIMShared

    ''' <summary>A dialog asking for one line of text; Result holds it after OK.</summary>
    Public Class InputBoxForm
        Inherits Form

        ''' <summary>
        ''' A field, unlike the other controls, because Result reads its text after the dialog has
        ''' closed.
        ''' </summary>
        Private ReadOnly txtInput As New TextBox()

        Public Sub New(ByVal prompt As String, ByVal title As String)
            Dim lblPrompt As New Label()
            Dim cmdOK As New Button()
            Dim cmdCancel As New Button()
            Text = title
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(330, 110)
            lblPrompt.Text = prompt
            lblPrompt.SetBounds(10, 10, 230, 60)
            cmdOK.Text = "OK"
            ' Under ShowDialog, clicking a button that has a DialogResult closes the form and
            ' returns that value; Cancel below works the same way.
            cmdOK.DialogResult = DialogResult.OK
            cmdOK.SetBounds(250, 10, 70, 24)
            cmdCancel.Text = "Cancel"
            cmdCancel.DialogResult = DialogResult.Cancel
            cmdCancel.SetBounds(250, 40, 70, 24)
            ' Placed under the prompt label, which ends at 70 pixels, and ending at 320 pixels
            ' like the buttons' right edge.
            txtInput.SetBounds(10, 78, 310, 20)
            Controls.AddRange(New Control() {lblPrompt, cmdOK, cmdCancel, txtInput})
            ' Enter presses OK and Escape presses Cancel.
            AcceptButton = cmdOK
            CancelButton = cmdCancel
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Returns the text whichever button closed the form, so callers check the dialog
                ' result first.
                Return txtInput.Text
            End Get
        End Property

    End Class

End Namespace
