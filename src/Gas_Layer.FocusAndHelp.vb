' Handles focus events on the layer's option controls and opens its help. When the user leaves one
' of five text boxes, the code replays an Enter keypress through the text boxes' key handler, so a
' typed value is processed the same way whether the user presses Enter or tabs away. When any
' combo box gets focus, the code stores a fixed number for that box in the shared lLastID field.
' OpenHelp passes the control context, help file, HelpID and help window to the shared help
' routine.
Option Compare Text
Option Strict Off
Option Explicit On
Imports ADSIMShared

Partial Public Class Gas_Layer
    Inherits UserControlBase

    Private Sub txtBox_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _txtOption_1.Leave, _txtOption_29.Leave, _txtOption_32.Leave, _txtOption_25.Leave, _txtOption_22.Leave
        ' GetIndex finds which element of the txtOption control array raised Leave, so the
        ' replayed keypress goes to that same box.
        Dim Index As Short = txtOption.GetIndex(eventSender)

        ' treat this as an enter if you leave, just backup
        txtOption_KeyPress(txtOption.Item(Index), New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Enter)))

    End Sub

    Private Sub Gas_Layer_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

    End Sub

    Public Overrides Sub OpenHelp()
        Try


            Call General.CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)

        Catch
            ' Any exception from the help call is reported under the name OpenHelp and is not
            ' passed on to the caller.
            General.DisplayError("OpenHelp")
        End Try

    End Sub

    Private Sub cmb_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles _cboOption_0.GotFocus, _cboOption_28.GotFocus, _cboOption_4.GotFocus, _cboOption_3.GotFocus, _cboOption_30.GotFocus, _cboOption_10.GotFocus, _cboOption_9.GotFocus, _cboOption_8.GotFocus, _cboOption_7.GotFocus, _cboOption_6.GotFocus, _cboOption_31.GotFocus, _cboOption_5.GotFocus, _cboOption_33.GotFocus, _cboOption_12.GotFocus, _cboOption_11.GotFocus, _cboOption_34.GotFocus, _cboOption_14.GotFocus, _cboOption_17.GotFocus, _cboOption_16.GotFocus, _cboOption_15.GotFocus, _cboOption_13.GotFocus, _cboOption_18.GotFocus, _cboOption_19.GotFocus, _cboOption_20.GotFocus, _cboOption_23.GotFocus, _cboOption_24.GotFocus, _cboOption_21.GotFocus, _cboOption_26.GotFocus, _cboOption_27.GotFocus
        ' Name is read late-bound, which Option Strict Off allows, and Option Compare Text makes
        ' the name match ignore case. Every box in the Handles list has a case here, so focus
        ' always sets lLastID; _cboOption_23 and _cboOption_24 set the same value.
        Select Case sender.Name
            Case "_cboOption_0" : lLastID = 19
            Case "_cboOption_28" : lLastID = 22
            Case "_cboOption_3" : lLastID = 26
            Case "_cboOption_4" : lLastID = 32
            Case "_cboOption_30" : lLastID = 40
            Case "_cboOption_5" : lLastID = 44
            Case "_cboOption_6" : lLastID = 45
            Case "_cboOption_7" : lLastID = 59
            Case "_cboOption_31" : lLastID = 62
            Case "_cboOption_8" : lLastID = 66
            Case "_cboOption_10" : lLastID = 73
            Case "_cboOption_9" : lLastID = 74
            Case "_cboOption_33" : lLastID = 76
            Case "_cboOption_11" : lLastID = 87
            Case "_cboOption_12" : lLastID = 107
            Case "_cboOption_34" : lLastID = 515
            Case "_cboOption_13" : lLastID = 109
            Case "_cboOption_14" : lLastID = 115
            Case "_cboOption_15" : lLastID = 120
            Case "_cboOption_16" : lLastID = 125
            Case "_cboOption_17" : lLastID = 130
            Case "_cboOption_18" : lLastID = 135
            Case "_cboOption_19" : lLastID = 140
            Case "_cboOption_20" : lLastID = 145
            Case "_cboOption_21" : lLastID = 150
            Case "_cboOption_23" : lLastID = 154
            Case "_cboOption_24" : lLastID = 154
            Case "_cboOption_26" : lLastID = 158
            Case "_cboOption_27" : lLastID = 159
        End Select
    End Sub

End Class
