' Configures a gas ramp unit on a flowsheet from what it is connected to, and edits two of its
' settings. On show, GetLocation picks Unit_Location and Model_Type from the neighbouring
' gas_feed, gas_product or gas_interaction block. UpdateStreams may then take the model type of an
' adjacent interaction and copies the final type onto the unit's gas material streams. LoadValues
' fills the combos from those settings, and EnableControls locks them using bLocation, so
' GetLocation must run before EnableControls. Option Compare Text makes every Like and = test
' case-insensitive, so patterns such as "delay" match "Delay".
Option Compare Text

#Region "UC Declarations"

<System.Drawing.ToolboxBitmap(GetType(Gas_Ramp), "Gas_Ramp.ToolboxBitmap"), System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Ramp")> Partial Public Class Gas_Ramp

#End Region

#Region "Dimensions"

    Inherits UserControlBase

    Protected Overrides ReadOnly Property HelpID As Integer
        Get
            Return 512
        End Get
    End Property

    Private FrmInputBox As ADSIMShared.InputBoxForm 'form used for inputting variable values
    ''' <summary>
    ''' Reset to False at the start of each GetLocation call and set True only when a recognised
    ''' neighbour is found; EnableControls then disables the location combo.
    ''' </summary>
    Private bLocation As Boolean 'flag used when the unit location is set

#End Region

#Region "Helper Methods"

    Protected Overrides Sub UserControl_Show()

        ' Without a bound unit there are no paths or parameters to read, so the control shows
        ' nothing.
        If ControlContext Is Nothing Then Return

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The order matters: GetLocation and UpdateStreams may rewrite the unit's parameters,
            ' LoadValues must read the final values into the combos, and EnableControls reads both
            ' bLocation and the combo text.
            GetLocation()
            UpdateStreams()
            LoadValues()
            EnableControls()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Combo 1 holds the unit location and combo 0 the model type. If the location text contains
    ''' "delay", the model combo is locked and the estimate-volume button (cmdMain 3) is enabled.
    ''' Any other location reverses both.
    ''' </summary>
    Private Sub EnableControls()

        cboOption(1).Enabled = Not bLocation
        lblOption(1).Enabled = cboOption(1).Enabled
        cboOption(0).Enabled = Not (cboOption(1).Text Like "*delay*")
        lblOption(0).Enabled = cboOption(0).Enabled
        cmdMain(3).Enabled = (cboOption(1).Text Like "*delay*")

    End Sub

    ''' <summary>
    ''' Sums, over every layer of every gas_bed block, (Ei + Ep*(1-Ei)) * Hb * pi*(Db/2)^2 in base
    ''' units, where 4*Atan(1) is pi. For example, Ei=0.4, Ep=0.5, Hb=2 and Db=1 give 0.7*2*0.785 =
    ''' about 1.1.
    ''' </summary>
    Private Sub EstimateVolume()

        Try
            Dim oBlock As Object
            Dim iLayer As Integer
            Dim sString As String
            Dim dblVol As Double = 0
            Dim iNumber As Integer = 0
            Dim bCancelled As Boolean

            For Each oBlock In Flowsheet.Blocks
                If oBlock.TypeName Like "gas_bed" Then
                    iNumber += 1
                    For iLayer = 1 To oBlock.Number_Layers.Value
                        With oBlock.[layer](iLayer)
                            dblVol += (.Ei.Value + (.Ep.Value * (1 - .Ei.Value))) * .Hb.Value("BaseUnits") * ((.Db.Value("BaseUnits") / 2) ^ 2) * 4 * System.Math.Atan(1)
                        End With
                    Next iLayer
                End If
            Next oBlock

            ' With a single bed the whole sum is used. With several, the user gives the number of
            ' parallel trains and the total is divided by it to give a volume per train.
            If iNumber > 0 Then
                bCancelled = False
                If iNumber > 1 Then
                    sString = ""
                    Do
                        ' Created on first use and reused on later calls; UserControl_Terminate
                        ' disposes it.
                        If FrmInputBox Is Nothing Then FrmInputBox = New ADSIMShared.InputBoxForm("How many parallel bed trains" & vbCrLf & "are on the flowsheet?", "Estimate Notional Volume")
                        Select Case FrmInputBox.ShowDialog(Me)
                            Case Windows.Forms.DialogResult.OK
                                sString = FrmInputBox.Result
                            Case Windows.Forms.DialogResult.Cancel
                                ' Cancel, like OK with an empty box, leaves an empty string, which
                                ' ends the loop as a cancellation below.
                                sString = String.Empty
                        End Select
                        FrmInputBox.Hide()
                        If IsNumeric(sString) Then
                            ' IsNumeric also accepts decimals, so a period marks a non-integer.
                            ' CShort throws for values outside the Short range, and the outer
                            ' Catch then reports the error.
                            If InStr(1, sString, ".", CompareMethod.Text) = 0 Then
                                dblVol = dblVol / CShort(sString)
                                Exit Do
                            Else
                                MsgBox("The value you entered was not an integer!", MsgBoxStyle.Exclamation, "Estimate Notional Volume")
                            End If
                        Else
                            If sString = "" Then
                                bCancelled = True
                                Exit Do
                            Else
                                MsgBox("The value you entered was not numeric!", MsgBoxStyle.Exclamation, "Estimate Notional Volume")
                            End If
                        End If
                    Loop
                End If
                ' A non-positive result, such as beds with no layer volume or a negative train
                ' count, or an infinite one, from zero trains, leaves Notional_Volume unchanged.
                If dblVol > 0 And Not Double.IsInfinity(dblVol) And Not bCancelled Then
                    ' Written in base units, then read back in the user's current units for the
                    ' message.
                    ControlContext.Notional_Volume.Value("BaseUnits") = dblVol
                    MsgBox("The estimated notional volume" & vbCrLf & "was " & CStr(ControlContext.Notional_Volume.Value("CurrentUnits")) & " " & ControlContext.Notional_Volume.Units & ".", MsgBoxStyle.Information, "Estimate Notional Volume")
                End If
            End If

        Catch
            ADSIMShared.General.DisplayError("EstimateVolume")
        End Try

    End Sub

    ''' <summary>
    ''' Scans the streams for one that leaves this unit into a gas_interaction (giving Delay and
    ''' Non-Reversible Delay) or a gas_product (giving Product). It also looks for one that enters
    ''' this unit from a gas_feed (giving Feed). Product and Feed both drop a non-reversible delay
    ''' model. Each parameter is written only when it differs.
    ''' </summary>
    Private Sub GetLocation()

        Try
            bLocation = False

            Dim oStream As Object
            Dim sPath As String = ControlContext.GetPath()

            For Each oStream In Flowsheet.Streams
                With oStream
                    If .InputConnected Then
                        If .InputBlockPort.Parent.GetPath() Like sPath Then
                            If .OutputConnected Then
                                With .OutputBlockPort.Parent
                                    If .TypeName Like "gas_interaction" Then
                                        If Not (ControlContext.Unit_Location.Value Like "delay") Then ControlContext.Unit_Location.Value = "Delay"
                                        If Not (ControlContext.Model_Type.Value Like "non-reversible delay") Then ControlContext.Model_Type.Value = "Non-Reversible Delay"
                                        bLocation = True
                                    ElseIf .TypeName Like "gas_product" Then
                                        If Not (ControlContext.Unit_Location.Value Like "product") Then ControlContext.Unit_Location.Value = "Product"
                                        If ControlContext.Model_Type.Value Like "non-reversible delay" Then
                                            MsgBox("Non-reversible delay option is only available when connecting to a gas_interaction unit." & vbCrLf & "Switching back to Reversible Flow Setter.")
                                            ControlContext.Model_Type.Value = "Reversible Flow Setter"
                                        End If
                                        bLocation = True
                                    End If
                                End With
                            End If
                            ' The first recognised neighbour wins, so stream order decides when
                            ' the unit touches more than one.
                            If bLocation Then Exit For
                        End If
                    End If
                    If .OutputConnected Then
                        If .OutputBlockPort.Parent.GetPath() Like sPath Then
                            If .InputConnected Then
                                With .InputBlockPort.Parent
                                    If .TypeName Like "gas_feed" Then
                                        If Not (ControlContext.Unit_Location.Value Like "feed") Then ControlContext.Unit_Location.Value = "Feed"
                                        If ControlContext.Model_Type.Value Like "non-reversible delay" Then ControlContext.Model_Type.Value = "Reversible Flow Setter"
                                        bLocation = True
                                    End If
                                End With
                            End If
                            If bLocation Then Exit For
                        End If
                    End If
                End With
            Next oStream
            If Not bLocation Then MsgBox("None of the following are" & vbCrLf & "connected to either the unit" & vbCrLf & "inlet or outlet:" & vbCrLf & "  gas_feed" & vbCrLf & "  gas_product" & vbCrLf & "  gas_interaction" & vbCrLf & vbCrLf & "Please correct the flowsheet!", MsgBoxStyle.Exclamation, "Configure Gas Ramp")

        Catch
            ADSIMShared.General.DisplayError("GetLocation")
        End Try

    End Sub

    ''' <summary>
    ''' Each combo's Tag names a parameter of this unit, resolved as "unitpath.Tag". The list is
    ''' rebuilt from the parameter's ValidValues, and the text is set to its current value. Delay
    ''' choices are left out of the model-type list, so that type comes only from GetLocation or
    ''' UpdateStreams.
    ''' </summary>
    Private Sub LoadValues()

        Try
            Dim oOption As ComboBox
            Dim oValue As Object

            For Each oOption In cboOption
                With oOption
                    .Items.Clear()
                    oValue = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
                    For Each oParam In oValue.ValidValues
                        If Not (.Tag Like "model*" And oParam Like "*delay*") Then .Items.Add(oParam)
                    Next oParam
                    .Text = oValue.Value
                End With
            Next oOption
            oValue = Nothing

        Catch
            ADSIMShared.General.DisplayError("LoadValues")
        End Try

    End Sub

    ''' <summary>
    ''' Disposes the lazily created input form before the base class cleans up.
    ''' </summary>
    Protected Overrides Sub UserControl_Terminate()

        If Not FrmInputBox Is Nothing Then FrmInputBox.Dispose()
        FrmInputBox = Nothing
        MyBase.UserControl_Terminate()

    End Sub

    ''' <summary>
    ''' Runs in two passes. The first runs only if any gas_interaction exists: an interaction on
    ''' this unit's outlet passes its Model_Type to this unit, and one on the inlet is noted so a
    ''' warning can be shown. The second pass writes this unit's model type into the
    ''' gas_Material_Connection streams on its outlet (as source type) and inlet (as destination
    ''' type).
    ''' </summary>
    Private Sub UpdateStreams()

        Try
            Dim oStream As Object
            Dim sPath As String = ControlContext.GetPath
            Dim bSourceFound As Boolean
            Dim bDestFound As Boolean
            Dim oBlock As Object
            Dim iCount As Short

            For Each oBlock In Flowsheet.Blocks
                If oBlock.TypeName Like "gas_interaction" Then iCount += 1
            Next oBlock
            If iCount > 0 Then
                bSourceFound = False
                bDestFound = False
                For Each oStream In Flowsheet.Streams
                    With oStream
                        If .InputConnected And .OutputConnected Then
                            ' Only the first interaction found downstream sets the model type.
                            If (.InputBlockPort.Parent.GetPath Like sPath) And Not bDestFound Then
                                If .OutputBlockPort.Parent.TypeName = "gas_interaction" Then
                                    If Not (ControlContext.Model_Type.Value Like .OutputBlockPort.Parent.Model_Type.Value) Then ControlContext.Model_Type.Value = .OutputBlockPort.Parent.Model_Type.Value
                                    EnableControls()
                                    bDestFound = True
                                End If
                            End If
                            If .OutputBlockPort.Parent.GetPath = sPath Then
                                If .InputBlockPort.Parent.TypeName Like "gas_interaction" Then bSourceFound = True
                            End If
                        End If
                    End With
                Next oStream
            End If
            ' And binds tighter than Or, so this reads iCount=0 Or (neither flag set). For
            ' example, a unit left at Delay with no interaction block anywhere is reset to Product
            ' and Reversible Flow Setter.
            If (iCount = 0 Or Not bSourceFound And Not bDestFound) And ControlContext.Unit_Location.Value Like "delay" Then
                If Not (ControlContext.Unit_Location.Value Like "product") Then ControlContext.Unit_Location.Value = "Product"
                If Not (ControlContext.Model_Type.Value Like "reversible flow setter") Then ControlContext.Model_Type.Value = "Reversible Flow Setter"
            End If
            If iCount > 0 And bSourceFound Then MsgBox("You cannot connect a gas_interaction" & vbCrLf & "model on the inlet of a" & vbCrLf & ControlContext.TypeName & " model!", MsgBoxStyle.Exclamation, "Configure Gas Ramp")

            ' The flags are reused to stop the second scan once both the outlet and inlet
            ' connections are updated.
            bSourceFound = False
            bDestFound = False
            For Each oStream In Flowsheet.Streams
                With oStream
                    If .TypeName Like "gas_Material_Connection" Then
                        If .InputConnected And Not bSourceFound Then
                            If .InputBlockPort.Parent.GetPath Like sPath Then
                                ' A stream whose input port belongs to this unit leaves it, so
                                ' this unit is that stream's source.
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                bSourceFound = True
                            End If
                        End If
                        If .OutputConnected And Not bDestFound Then
                            If .OutputBlockPort.Parent.GetPath Like sPath Then
                                If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                bDestFound = True
                            End If
                        End If
                        If bSourceFound And bDestFound Then Exit For
                    End If
                End With
            Next oStream

        Catch
            ADSIMShared.General.DisplayError("UpdateStreams")
        End Try

    End Sub

#End Region

#Region "Size Procedures"

    ''' <summary>
    ''' Reports the main frame's size rather than the control's own.
    ''' </summary>
    Public ReadOnly Property FormHeight() As Integer
        Get
            Return fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            Return fraMain.Width
        End Get
    End Property

#End Region

#Region "Control Events"

    ''' <summary>
    ''' Ignored during initialization. After that, a change is acted on only when the combo text
    ''' differs from the stored parameter value, so refilling a combo with the current value does
    ''' nothing.
    ''' </summary>
    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cboOption.SelectedIndexChanged

        If IsInitializing Then Exit Sub

        Dim Index As Short = cboOption.GetIndex(eventSender)

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oValue As Object
            With cboOption(Index)
                oValue = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
                If Not (oValue.Value Like .Text) Then
                    ' A delay model choice is stored by setting the location parameter (combo 1's
                    ' Tag) to Delay rather than writing the model parameter. The combos are then
                    ' rebuilt and the streams refreshed.
                    If .Tag Like "model*" And .Text Like "*delay*" Then
                        oValue = Flowsheet.Resolve(ControlContext.GetPath & "." & cboOption(1).Tag)
                        oValue.Value = "Delay"
                        ' Lets pending window messages run before the combos are rebuilt from the
                        ' changed parameters.
                        System.Windows.Forms.Application.DoEvents()
                        LoadValues()
                        EnableControls()
                        UpdateStreams()
                    ' Here UpdateStreams runs before LoadValues, so an adjacent interaction's
                    ' model type is copied onto this unit before the combos are refilled.
                    ElseIf .Tag Like "unit*" And .Text Like "delay" Then
                        oValue.Value = .Text
                        System.Windows.Forms.Application.DoEvents()
                        UpdateStreams()
                        LoadValues()
                        EnableControls()
                    ' A new model type must also be copied into the connected streams.
                    ElseIf .Tag Like "model*" Then
                        oValue.Value = .Text
                        EnableControls()
                        UpdateStreams()
                    Else
                        oValue.Value = .Text
                        EnableControls()
                    End If
                End If
                oValue = Nothing
            End With
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("cboOption_Click")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Buttons by index: 0 opens the Specify form, 1 the Results form, 2 help, and 3 the volume
    ''' estimate, which EnableControls enables only at a delay location.
    ''' </summary>
    Private Sub cmdMain_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdMain.Click

        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case Index
                Case 0
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2
                    OpenHelp()
                Case 3
                    EstimateVolume()
            End Select
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub Gas_Ramp_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize

    End Sub

#End Region

End Class
