' Edits the options of a gas bed block in the flowsheet, reading and writing values addressed by
' the block's path plus each control's Tag. When the control is shown, it first links the bed
' picture and layer grid to the block context. It then updates the unit types on connected gas
' streams, runs the global checks, loads the values and sets which options are enabled. Combo
' changes are written straight back. An Enter keypress or leaving a text box checks a new layer
' count, then rebuilds the grid and redraws the picture. Option Compare Text makes every Like test
' here case-insensitive.
Option Compare Text

#Region " Imports "

Imports ADSIMShared

#End Region

Partial Public Class Gas_Bed
    Inherits UserControlBase

#Region " Code "

#Region " Windows Code "

    Private Const strHelpFile As String = "adsref"

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' IsInitializing stays True while the designer code runs, so that
        ' cboOption_SelectedIndexChanged exits early and no designer-set selection is written to
        ' the flowsheet.
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False

    End Sub

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 7
        End Get
    End Property

#End Region

#Region " Implementation "

#Region " Show "
    Protected Overrides Sub UserControl_Show()

        ' Without a context there is no path to resolve, so nothing is loaded.
        If ControlContext Is Nothing Then Return

        Try

            Cursor = Cursors.WaitCursor

            'Initialize and get values for GasBed Picture
            pbxBed.ControlContext = ControlContext
            grdLayer.ControlContext = ControlContext

            ' The order matters: EnableControls reads combo text that LoadValues fills, and
            ' BuildTable uses the LNumLayers that LoadValues sets. The redraw timer starts only
            ' after both are done.
            CheckTopology()
            LoadValues()
            EnableControls()
            grdLayer.BuildTable(pbxBed.LNumLayers)
            pbxBed.UpdateTimer.Enabled = True

            Cursor = Cursors.Default

        Catch
            Call General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub LoadValues()

        Try
            Dim GasBedOption As Object

            For Each txt As TextBox In txtOption
                ' The Tag names a variable under the block, so a path "B1" and Tag "Number_Layers"
                ' resolve "B1.Number_Layers".
                GasBedOption = Flowsheet.Resolve(ControlContext.GetPath & "." & txt.Tag)
                txt.Text = GasBedOption.Value
                ' Like with no wildcards acts as a case-insensitive equality test here, so only
                ' the layer-count box sets the picture's layer number.
                If txt.Tag Like "Number_Layers" Then pbxBed.LNumLayers = GasBedOption.Value
            Next
            For Each cbo As ComboBox In cboOption
                GasBedOption = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
                General.LoadValidValues(cbo, GasBedOption)
            Next

            GasBedOption = Nothing

        Catch
            Call General.DisplayError("LoadValues")

        End Try

    End Sub

    Private Sub EnableControls()

        Try
            ' cboOption(2) is usable only when option 1 contains "vertical" and option 3 contains
            ' "none". Option 3 is usable only when option 1 lacks "radial" and option 2 contains
            ' "1-". The Specify button also needs option 3 to be something other than "none".
            lblOption(2).Enabled = cboOption(1).Text Like "*vertical*" And cboOption(3).Text Like "*none*"
            cboOption(2).Enabled = lblOption(2).Enabled
            lblOption(3).Enabled = Not cboOption(1).Text Like "*radial*" And cboOption(2).Text Like "*1-*"
            cboOption(3).Enabled = lblOption(3).Enabled
            cmdMain(0).Enabled = lblOption(3).Enabled And Not cboOption(3).Text Like "*none*"

            ' The Results button is enabled whatever the options are.
            cmdMain(1).Enabled = True

        Catch
            Call General.DisplayError("EnableControls")

        End Try

    End Sub

    Private Sub CheckTopology()

        Call UpdateStreams()
        ADSIMChecks.BaseGlobalCheck(Flowsheet)

    End Sub

    ''' <summary>
    ''' Only the first gas stream whose input port's parent has this block's path gets its
    ''' Source_Unit_Type set to the block's Model_Type. Likewise, only the first whose output port
    ''' matches gets its Destination_Unit_Type set. The scan stops once both are found.
    ''' </summary>
    Private Sub UpdateStreams()

        Dim Stream As Object
        Dim FeedFound As Boolean = False
        Dim ProductFound As Boolean = False
        Dim strPath As String = ControlContext.GetPath

        For Each Stream In Flowsheet.Streams

            If Stream.TypeName Like "gas_Material_Connection" Then

                With Stream
                    If .InputConnected And Not FeedFound Then
                        If .InputBlockPort.Parent.GetPath Like strPath Then
                            ' The value is written only when it differs, ignoring case.
                            If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                            FeedFound = True
                        End If
                    End If

                    If .OutputConnected And Not ProductFound Then
                        If .OutputBlockPort.Parent.GetPath Like strPath Then
                            If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                            ProductFound = True
                        End If
                    End If

                    If FeedFound And ProductFound Then Exit For 'Feed and Product stream found

                End With

            End If

        Next Stream

    End Sub

#End Region

#Region " cboOption_SelectedIndexChanged "
    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Selections made while the designer builds the control are ignored.
        If IsInitializing Then Exit Sub
        Dim Index As Short = cboOption.GetIndex(eventSender)

        Try

            Cursor = Cursors.WaitCursor

            Dim DescOpt As Object
            With cboOption(Index)
                DescOpt = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
                ' The store is written only when the chosen text differs from the current value,
                ' ignoring case.
                If Not DescOpt.Value Like .Text Then
                    DescOpt.Value = .Text
                End If
            End With

            ' A new choice can change which of the other options apply.
            Call EnableControls()
            DescOpt = Nothing

            Cursor = Cursors.Default

        Catch
            Call General.DisplayError("cboOption_SelectedIndexChanged")
            Cursor = Cursors.Default

        End Try

    End Sub
#End Region

#Region " cmdMain_Click "
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        ' Buttons 0 and 1 open the block's Specify and Results forms, whose paths are the block
        ' path plus ".Specify" or ".Results". Button 2 opens help.
        Select Case Index
            Case 0
                Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
            Case 1
                Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
            Case 2
                OpenHelp()
        End Select

    End Sub

#End Region

#Region " System "

    Private Sub F1_overall(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        OpenHelp()
    End Sub

    Private Sub txtOption_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtOption.KeyPress
        ' KeyAscii holds the character code. Setting it to 0 marks the key as consumed, which is
        ' later turned into Handled = True.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtOption.GetIndex(eventSender)

        Try

            Cursor = Cursors.WaitCursor

            Dim GasBedData As Object
            With txtOption(Index)
                GasBedData = Flowsheet.Resolve(ControlContext.GetPath & "." & _
                    .Tag)

                Select Case KeyAscii
                    ' Keys.Escape (27) and Keys.Return (13) have the same codes as those
                    ' characters, so they can be compared with KeyAscii.
                    Case System.Windows.Forms.Keys.Escape  ' ESC
                        .Text = GasBedData.Value  'restore old value
                        KeyAscii = 0

                    Case System.Windows.Forms.Keys.Return  ' ENTER
                        ' Only txtOption(0), the layer count, is checked and stored. Enter in the
                        ' other boxes is simply consumed. For example, with 3 stored, typing "4"
                        ' stores 4 and rebuilds the grid for 4 layers, while typing "0" shows the
                        ' message and restores 3.
                        If Index = 0 Then
                            If IsNumeric(.Text) Then
                                ' CShort rounds fractional text, so "2.6" becomes 3. Text too
                                ' large for a Short throws and ends in the Catch block.
                                If CShort(.Text) >= 1 Then
                                    If GasBedData.Value <> CShort(.Text) Then
                                        ' The timer stays off until the layer count, grid and
                                        ' picture have all been updated, or an error ends this.
                                        pbxBed.UpdateTimer.Enabled = False
                                        GasBedData.Value = CShort(.Text)
                                        pbxBed.LNumLayers = CShort(.Text)
                                        grdLayer.BuildTable(pbxBed.LNumLayers)
                                        pbxBed.Refresh()
                                        pbxBed.UpdateTimer.Enabled = True
                                    End If
                                Else
                                    MsgBox("You must have 1 or more layers in the bed", MsgBoxStyle.Exclamation, ControlContext.TypeName)
                                    .Text = GasBedData.Value   'restore old value
                                End If
                            Else
                                MsgBox("The value you have entered is not numeric", MsgBoxStyle.Exclamation, ControlContext.TypeName)
                                .Text = GasBedData.Value   'restore old value
                            End If
                        End If

                        KeyAscii = 0

                    Case Else
                End Select
                GasBedData = Nothing
            End With

            Cursor = Cursors.Default

            ' A consumed key is replaced by Chr(0) and marked Handled, so it never reaches the
            ' text box.
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If

        Catch
            Call General.DisplayError("txtOption_KeyPress")
            Cursor = Cursors.Default
            ' An error after the timer is turned off would otherwise leave the picture's timer
            ' disabled.
            pbxBed.UpdateTimer.Enabled = True
            eventArgs.Handled = True

        End Try

    End Sub

    Private Sub txtOption_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOption.Leave
        Dim Index As Short = txtOption.GetIndex(eventSender)
        ' Leaving a box replays an Enter keypress, so a layer count typed without pressing Enter
        ' is still checked and stored.
        txtOption_KeyPress(txtOption(Index), New System.Windows.Forms.KeyPressEventArgs(Chr(System.Windows.Forms.Keys.Return)))
    End Sub

    Private Sub Gas_Bed_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

    End Sub

    Public Overrides Sub OpenHelp()
        Try
            ' Help opens with the "adsref" file and HelpID 7.
            Call General.CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)

        Catch
            Call General.DisplayError("OpenHelp")

        End Try

    End Sub

#End Region

#End Region

#End Region

End Class
