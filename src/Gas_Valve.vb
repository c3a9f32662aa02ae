' Drives the property panel for a gas valve block, keeping its combo boxes, its Model_Type and the
' streams around it consistent. On show, LoadValues fills each combo from the block parameter
' named by its Tag. EnableControls then enables or disables options from the combo texts, and
' UpdateStreams scans the flowsheet's blocks and streams. UpdateStreams can change Model_Type, so
' it reloads and re-enables itself afterwards. Option Compare Text makes every Like and = test
' below ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared

<System.Drawing.ToolboxBitmap(GetType(Gas_Valve), "Gas_Valve.ToolboxBitmap"), System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Valve")> Public Class Gas_Valve
  Inherits UserControlBase

  Protected Overrides ReadOnly Property HelpID() As Integer
    Get
      ' Fixed help topic number for this panel.
      Return 528
    End Get
  End Property

  Protected Overrides Sub UserControl_Show()
    ' Without a bound block there are no parameter paths to resolve, so nothing is loaded.
    If ControlContext Is Nothing Then Exit Sub
    Try
      System.Windows.Forms.Application.DoEvents()
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

      LoadValues()

      EnableControls()

      UpdateStreams()

      ADSIMChecks.BaseGlobalCheck(Flowsheet)

      Me.Cursor = System.Windows.Forms.Cursors.Default
    Catch e As Exception
      ADSIMShared.General.DisplayError("UserControl_Show")
      Me.Cursor = System.Windows.Forms.Cursors.Default
    End Try
  End Sub

  Private Sub EnableControls()
    ' The first option is disabled whenever its own text contains "delay" anywhere, e.g.
    ' "Non-reversible delay".
    Me.cboOption(0).Enabled = Not (Me.cboOption(0).Text Like "*delay*")
    Me.lblOption(0).Enabled = Me.cboOption(0).Enabled
    ' These patterns have no wildcards, so the fourth option is enabled only when the second reads
    ' exactly "linear" or "pop", in any case.
    Me.cboOption(3).Enabled = (cboOption(1).Text Like "linear" Or cboOption(1).Text Like "pop")
    Me.lblOption(3).Enabled = Me.cboOption(3).Enabled
  End Sub

  Private Sub LoadValues()
    Try

      For Each combo As System.Windows.Forms.ComboBox In Me.cboOption
        ' The Tag supplies the parameter name, so a combo tagged Model_Type is filled from "<block
        ' path>.Model_Type".
        General.LoadValidValues(combo, Flowsheet.Resolve(ControlContext.GetPath & "." & combo.Tag))
      Next

    Catch e As Exception
      General.DisplayError("LoadValues")
    End Try
  End Sub

  Private Sub UpdateStreams()
    Dim hasMixer As Boolean
    Dim inputMixerFixed As Boolean
    Try
      Dim stream As Object
      Dim blk As Object
      Dim path As String = ControlContext.GetPath
      Dim numMixers As Short = 0
      ' With no gas_interaction block anywhere, the stream scan is skipped and both flags stay
      ' False.
      For Each blk In Flowsheet.Blocks
        If blk.TypeName Like "gas_interaction" Then
          numMixers = numMixers + 1
        End If
      Next blk

      If numMixers > 0 Then
        hasMixer = False 'Set flag
        inputMixerFixed = False
        For Each stream In Flowsheet.Streams
          With stream
            If .InputConnected And .OutputConnected Then
              ' The first stream from this valve into a gas_interaction block forces the valve's
              ' Model_Type to match that block's. inputMixerFixed stops later streams from
              ' overriding it.
              If ((.InputBlockPort.Parent.GetPath Like path) And (Not inputMixerFixed)) Then
                If (.OutputBlockPort.Parent.TypeName = "gas_interaction") Then
                  If Not (ControlContext.Model_Type.Value Like .OutputBlockPort.Parent.Model_Type.Value) Then ControlContext.Model_Type.Value = .OutputBlockPort.Parent.Model_Type.Value
                  ' Reloads and runs again because Model_Type may just have changed.
                  LoadValues()
                  EnableControls()
                  inputMixerFixed = True
                End If
              End If
              ' A stream entering this valve from a gas_interaction block means a mixer sits on
              ' the inlet, which is reported below.
              If .OutputBlockPort.Parent.GetPath = path Then
                If .InputBlockPort.Parent.TypeName Like "gas_interaction" Then hasMixer = True
              End If
            End If
          End With
        Next


      End If

      ' For example, if the model is "Non-reversible delay" and no gas_interaction block is fed by
      ' this valve, the user is told. The model is then reset to "Reversible Flow Setter" and the
      ' combos are refreshed.
      If (numMixers = 0 Or (Not hasMixer And Not inputMixerFixed)) And (ControlContext.Model_Type.Value Like "non-reversible delay") Then

        MsgBox("Non-reversible delay option is only available when connecting to a gas_interaction unit." & vbCrLf & _
               "Switching back to Reversible Flow Setter.", MsgBoxStyle.OkOnly)
        If Not (ControlContext.Model_Type.Value Like "reversible flow setter") Then ControlContext.Model_Type.Value = "Reversible Flow Setter"
        LoadValues()
        EnableControls()
      End If

      If (numMixers > 0) And (hasMixer) Then
        MsgBox("You cannot connect a gas_interaction" & vbCrLf & _
               "model on the inlet of a" & vbCrLf & _
               ControlContext.TypeName & " model!", MsgBoxStyle.Exclamation, "Configure Valve")
      End If

      ' Copies the valve's Model_Type onto at most one gas_Material_Connection on each side.
      ' Source_Unit_Type is set where the valve is the input block, and Destination_Unit_Type
      ' where it is the output block. The loop stops once both are set.
      Dim setSuT As Boolean = False
      Dim setDuT As Boolean = False
      For Each stream In Flowsheet.Streams
        With stream
          If (.TypeName Like "gas_Material_Connection") Then
            If (.InputConnected And Not setSuT) Then 'Input to valve
              If (.InputBlockPort.Parent.GetPath Like path) Then
                If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                setSuT = True
              End If
            End If
            ' now check that the outlet connection is configured. If not - set it now -
            'this is a convenience
            If (.OutputConnected And Not setDuT) Then 'Output from Valve to vessel
              If (.OutputBlockPort.Parent.GetPath Like path) Then
                If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                setDuT = True
              End If
            End If
            If (setSuT) And (setDuT) Then Exit For
          End If
        End With
      Next

    Catch e As Exception
      General.DisplayError("UpdateStreams")
    End Try
  End Sub

  Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
    ' Nothing is written back to the model while IsInitializing is set.
    If IsInitializing Then Exit Sub
    Dim Index As Short = cboOption.GetIndex(eventSender)
    Try
      Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
      With cboOption(Index)
        Dim p As Object = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
        ' The parameter is written only when the text differs, ignoring case. A change of
        ' Model_Type or Valve_Type reruns the stream checks before the enable rules.
        If Not (p.Value Like .Text) Then
          p.Value = .Text
          If (.Tag Like "Model_Type") Or (.Tag Like "Valve_Type") Then
            UpdateStreams()
            EnableControls()
          End If
        End If
        ' Drops the reference to the resolved parameter once the write is done.
        p = Nothing
      End With
      Me.Cursor = System.Windows.Forms.Cursors.Default
    Catch e As Exception
      General.DisplayError("cboOption_SelectedIndexChanged")
      Me.Cursor = System.Windows.Forms.Cursors.Default
    End Try
  End Sub

  Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
    Dim Index As Short = cmdMain.GetIndex(eventSender)
    Try
      Me.Cursor = Cursors.WaitCursor
      ' Button 0 opens the block's Specify form, 1 its Results form and 2 the help. Any other
      ' index only toggles the cursor.
      Select Case Index
        Case 0 'Details
          Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
        Case 1
          Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
        Case 2 'Help
          OpenHelp()
      End Select
      Me.Cursor = Cursors.Default
    Catch e As Exception
      General.DisplayError("cmdMain_Click")
      Me.Cursor = Cursors.Default
    End Try
  End Sub
  ''' <summary>
  ''' Reports the size of the fraMain frame rather than of the control itself.
  ''' </summary>
  Public ReadOnly Property FormHeight() As Integer
    Get
      FormHeight = Me.fraMain.Height
    End Get
  End Property
  Public ReadOnly Property FormWidth() As Integer
    Get
      FormWidth = Me.fraMain.Width
    End Get
  End Property
  Private Sub Gas_Valve_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

  End Sub
End Class
