' Acts as the option page of a flowsheet block: each combo box in cboOption is bound to one block
' option named by its Tag, resolved under the block's path. On show, option values are loaded,
' control enablement is set, the base global check runs, and the block's Model_Type is copied onto
' the liq_Material_Connection streams attached to it. A combo change writes its text back to the
' option, and a Model_Type change repeats the stream update and enablement. Because of Option
' Compare Text, every Like test here ignores case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared
Imports ADSIMShared.General
Imports ADSIMShared.ADSIMChecks

<System.Drawing.ToolboxBitmap(GetType(Liq_Valve), "Liq_Valve.ToolboxBitmap")>
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Valve")> Partial Public Class Liq_Valve
    Inherits UserControlBase

    'Help File ID
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 687
        End Get
    End Property

    ''' <summary>
    ''' Does nothing until a block context is attached. LoadValues must run before EnableControls,
    ''' because enablement reads the loaded combo text.
    ''' </summary>
    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            'load the values from the block
            LoadValues()

            'enable the controls
            EnableControls()

            'run the checks
            BaseGlobalCheck(Flowsheet)

            'update streams
            UpdateStreams()

            Me.Cursor = Cursors.Default

        Catch
            Call DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' For a block at path P and a combo tagged "Model_Type", this resolves "P.Model_Type" and
    ''' passes it to LoadValidValues for that combo. An error ends the loop, so later combos stay
    ''' unloaded.
    ''' </summary>
    Private Sub LoadValues()
        Dim Ctrl As ComboBox
        Dim Value As Object

        Try
            'cycle through the controls
            For Each Ctrl In cboOption
                'resolve the option
                Value = Flowsheet.Resolve(ControlContext.GetPath & "." & Ctrl.Tag)

                'load the values into the control
                Call LoadValidValues(Ctrl, Value)
            Next

            ' Releases the last resolved option reference.
            Value = Nothing

        Catch
            Call DisplayError("LoadValues")
        End Try
    End Sub

    ''' <summary>
    ''' Any first-combo text starting with "non", such as "None" or "NONE", disables the third
    ''' combo, in any case. Its label then takes the same enabled state.
    ''' </summary>
    Private Sub EnableControls()
        'enable the stop action control
        cboOption(2).Enabled = Not cboOption(0).Text Like "non*"
        lblOption(2).Enabled = cboOption(2).Enabled
    End Sub

    ''' <summary>
    ''' Pushes the block's Model_Type to matching liq_Material_Connection streams. A stream whose
    ''' input port belongs to this block gets it as Source_Unit_Type, and one whose output port does
    ''' gets it as Destination_Unit_Type. Each value is written only when it differs.
    ''' </summary>
    Private Sub UpdateStreams()
        Dim Stream As Object
        Dim Updated As Object
        Dim ConUpdated As Boolean
        Dim Path As String

        Try
            'set the initial values
            Updated = False
            ' ConUpdated marks a source-side match and Updated a destination-side match. Once both
            ' are set, the remaining streams are not visited.
            ConUpdated = False

            'cache the path - it is used several times
            Path = ControlContext.GetPath

            'Update any connected Streams
            For Each Stream In Flowsheet.Streams
                'look for a Liq Material Connection
                With Stream
                    ' With no wildcards in the pattern, Like acts as a case-insensitive equality
                    ' test.
                    If .TypeName Like "liq_Material_Connection" Then
                        If .InputConnected Then
                            'Check the tags match and update units
                            If .InputBlockPort.Parent.GetPath Like Path Then
                                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If

                                'set the flag
                                ConUpdated = True
                            End If
                        End If

                        If .OutputConnected Then
                            'Check the tags match and update units
                            If .OutputBlockPort.Parent.GetPath Like Path Then
                                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If

                                'set the flag
                                Updated = True
                            End If
                        End If

                        'check if we have to update
                        If Updated And ConUpdated Then Exit For
                    End If
                End With
            Next

        Catch
            Call DisplayError("UpdateStreams")
        End Try
    End Sub

    ''' <summary>
    ''' Reports the size of fraMain rather than of the control itself.
    ''' </summary>
    Public ReadOnly Property FormHeight() As Integer
        Get
            FormHeight = fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = fraMain.Width
        End Get
    End Property

    ''' <summary>
    ''' Changes raised while IsInitializing is set are ignored, so filling the combos does not write
    ''' back to the block.
    ''' </summary>
    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        'check to see if the control is being initialized
        If IsInitializing Then Exit Sub

        Dim Index As Short = cboOption.GetIndex(eventSender)

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim Opt
            Dim Ctrl As ComboBox : Ctrl = cboOption.Item(Index)
            Opt = Flowsheet.Resolve(ControlContext.GetPath & "." & Ctrl.Tag)

            ' Writes only when the text differs, ignoring case. Reselecting the current value
            ' therefore changes nothing and skips the stream update.
            If Not Opt.Value Like Ctrl.Text Then
                'update
                Opt.Value = Ctrl.Text

                ' Only a Model_Type change refreshes the streams and enablement. Other options are
                ' just stored.
                If Ctrl.Tag Like "Model_Type" Then
                    'update the connected streams and renable the controls
                    UpdateStreams()
                    EnableControls()
                End If
            End If

            Opt = Nothing
            Ctrl = Nothing

            Me.Cursor = Cursors.Default
        Catch
            Call DisplayError("cboOption_SelectedIndexChanged")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Index 0 opens the "<path>.Specify" view, 1 opens "<path>.Results", and 2 opens help.
            ' Any other index only resets the cursor.
            Select Case Index
                Case 0 : Call Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1 : Call Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2 : Call OpenHelp()
            End Select

            Me.Cursor = Cursors.Default
        Catch
            Call DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Liq_Valve_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
