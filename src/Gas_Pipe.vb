' Serves as the editing panel for a gas pipe block. When shown, it fills each option combo with
' the valid values of the block variable named in that combo's Tag. It then sets the unit type on
' the gas material streams joined to this block to the block's model type, and runs a global
' flowsheet check. Choosing a new option writes the combo's text back to that variable, and a
' Model_Type change realigns the streams again. Option Compare Text makes every Like test here
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<System.Drawing.ToolboxBitmap(GetType(Gas_Pipe), "Gas_Pipe.ToolboxBitmap")> <System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Pipe")> Partial Public Class Gas_Pipe
	Inherits SYBEREN.UserControlBase

    Protected Overrides ReadOnly Property HelpID() As Int32
        Get
            Return 488
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()

        ' Without a context there is no block path to resolve variables against, so nothing is
        ' loaded.
        If ControlContext Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            LoadValues()
            UpdateStreams()
            ADSIMChecks.BaseGlobalCheck(Flowsheet)
            Me.Cursor = Cursors.Default
        Catch
            ' The cursor is reset here because an exception skips the reset in the Try block.
            ADSIMShared.General.DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

    End Sub

    Private Sub LoadValues()

        Dim value As Object

        Try

            For Each cbo As ComboBox In cbooption
                ' The Tag holds a variable name relative to the block, so a Tag of Model_Type on
                ' block path P resolves "P.Model_Type".
                value = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
                ADSIMShared.General.LoadValidValues(cbo, value)
            Next cbo
            value = Nothing

        Catch
            ADSIMShared.General.DisplayError("LoadValues")
            Exit Sub
        End Try

    End Sub

    Private Sub UpdateStreams()

        Dim strBlockName As String
        Dim blnFromFound As Boolean
        Dim blnToFound As Boolean

        Dim stream As Object

        Try

            blnFromFound = False
            blnToFound = False

            strBlockName = ControlContext.GetPath

            ' Every stream is scanned, but only gas material connections are checked against this
            ' block's path.
            For Each stream In Flowsheet.Streams

                With stream
                    If .TypeName Like "gas_Material_Connection" Then

                        If .InputConnected Then
                            ' A stream whose input port belongs to this block takes the block's
                            ' model type as its source unit type.
                            If .InputBlockPort.Parent.GetPath Like strBlockName Then
                                'Check that source and destination unit types are the same
                                'before assigning the default phase.
                                If Not (.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If

                                blnToFound = True
                            End If
                        End If

                        If .OutputConnected Then
                            ' A stream whose output port belongs to this block takes the block's
                            ' model type as its destination unit type.
                            If .OutputBlockPort.Parent.GetPath Like strBlockName Then
                                'Check that source and destination unit types are the same
                                'before assigning the default phase.
                                If Not (.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                                blnFromFound = True
                            End If
                        End If

                        ' The scan stops once one stream has matched at each end, so later streams
                        ' tied to this block are left unchanged.
                        If (blnFromFound And blnToFound) Then
                            Exit For
                        End If

                    End If

                End With
            Next stream

        Catch
            ADSIMShared.General.DisplayError("UpdateStreams")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Reports the size of the main frame, not of the control itself.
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

    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbooption.SelectedIndexChanged

        Dim cbo As Windows.Forms.ComboBox

        ' Selection changes raised while the control is initializing are not written back to the
        ' flowsheet.
        If Me.IsInitializing Then Exit Sub

        Dim myIndex As Short = cbooption.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim obj As Object
            cbo = cbooption(myIndex)
            obj = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
            ' The write happens only when the text differs, ignoring case, so reselecting the
            ' current value changes nothing and does not rerun UpdateStreams.
            If Not obj.Value Like cbo.Text Then
                obj.Value = cbo.Text
                ' Only the model type feeds the stream unit types, so other options do not trigger
                ' a stream update.
                If cbo.Tag Like "Model_Type" Then
                    UpdateStreams()
                End If
            End If
            obj = Nothing
            cbo = Nothing
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("cboOption_SelectedIndexChanged")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        'Run a Dialog if button is pressed
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Button 0 opens the Specify view, button 1 opens the Results view, and button 2 opens
            ' help.
            Select Case Index
                Case 0
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2
                    OpenHelp()
            End Select
            Me.Cursor = Cursors.Default
        Catch
            ADSIMShared.General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
    End Sub

    Private Sub Gas_Pipe_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
