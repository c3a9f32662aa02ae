' Provides the editing panel for a liquid tank block on a flowsheet. When shown, it fills each
' option combo box from the block's stored variables, copies the block's Model_Type onto every
' liquid material stream attached to it, and runs the shared global checks. A combo box change
' writes its text back to the matching flowsheet variable, and a change in the first box also
' resyncs the streams. Option Compare Text makes every Like test below case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIMShared
Imports ADSIMShared.General

<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Tank")>
<System.Drawing.ToolboxBitmap(GetType(Liq_Tank), "Liq_Tank.ToolboxBitmap")>
Public Class Liq_Tank
    Inherits UserControlBase

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 679
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
        ' Every later step builds paths from ControlContext, so nothing can load without it.
        If ControlContext Is Nothing Then Return

        Try ' run startup routine
            ' set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            ' load stored user values to form
            LoadValues()

            ' Runs on each show, so stream unit types that no longer match the block's model type
            ' are corrected before the user edits anything.
            UpdateStreams()

            ' do required global checks
            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            ' set cursor to default
            Me.Cursor = Cursors.Default


        Catch
            General.DisplayError("UserControl_Show")

            ' set cursor to default
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub LoadValues()

        ' ********************************************************************************
        '   Description:	Retrieves basic values stored in the Domain to be used for
        '                   the current session and loads them into the form
        ' ********************************************************************************

        Try

            ' load stored option values into the select boxes within the form
            Dim currentCboOption As ComboBox
            For Each currentCboOption In Me.cboOption

                ' Each combo box's Tag names a variable under this block, so path "T1" with Tag
                ' "X" resolves "T1.X"; that variable supplies the box's valid values.
                LoadValidValues(currentCboOption, Flowsheet.Resolve(ControlContext.GetPath & "." & currentCboOption.Tag))

            Next

        Catch
            DisplayError("LoadValues")

        End Try

    End Sub

    Private Sub UpdateStreams()

        ' Declared as Object so members such as TypeName and InputBlockPort are resolved late,
        ' which Option Strict Off permits.
        Dim currentStream As Object
        Dim parentPath As String = ControlContext.GetPath()
        Dim parentType As String = ControlContext.TypeName

        ' cycle through each available stream
        For Each currentStream In Flowsheet.Streams

            With currentStream

                ' With no wildcard characters this Like acts as a case-insensitive equality test,
                ' so only streams of this connection type are changed.
                If .TypeName Like "liq_Material_Connection" Then

                    ' is the stream connected at the input end?
                    If .InputConnected Then
                        ' The stream leaves this block when its input end sits on one of this
                        ' block's ports, so the block is the stream's source.
                        If .InputBlockPort.Parent.GetPath Like parentPath Then
                            ' The value is written only when it differs, so an unchanged stream is
                            ' left alone; the model type acts as the Like pattern, so any wildcard
                            ' characters in it would match loosely.
                            If Not .Source_Unit_Type.Value Like (ControlContext.Model_Type.Value) Then
                                .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If
                    End If
                    ' is the stream connected at the output end?
                    If .OutputConnected Then
                        If .OutputBlockPort.Parent.GetPath Like parentPath Then
                            If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If
                        End If
                    End If
                End If
            End With

        Next

    End Sub

    ''' <summary>
    ''' Reports the size of the main frame, not of the control itself.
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

    Private Sub cboOption_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cboOption.SelectedIndexChanged

        ' Changes raised while IsInitializing is true are ignored, so nothing is written back to
        ' the flowsheet then.
        If IsInitializing Then Return

        Dim index As Short = cboOption.GetIndex(eventSender)

        Try

            ' set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            Dim currentCboOption As ComboBox
            Dim valueHolder As Object

            currentCboOption = cboOption(index)
            valueHolder = Flowsheet.Resolve(ControlContext.GetPath & "." & currentCboOption.Tag)

            ' A value is stored only when the box text differs from it, and only the first box
            ' (index 0) re-runs UpdateStreams.
            If Not valueHolder.Value Like currentCboOption.Text Then

                valueHolder.Value = currentCboOption.Text
                If index = 0 Then
                    UpdateStreams()
                End If

            End If

            valueHolder = Nothing
            currentCboOption = Nothing

            Me.Cursor = Cursors.Default

        Catch
            DisplayError("cboOption_SelectedIndexChanged")

            'Reset cursor
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub cmdMain_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try

            ' set cursor to hourglass
            Me.Cursor = Cursors.WaitCursor

            ' handle each button
            Select Case Index
                ' Indices 0 to 2 open a form under the block path, so path "T1" with index 1 opens
                ' "T1.Initials"; index 3 opens help, and any other index does nothing.
                Case 0 : Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1 : Simulation.LaunchFormView(ControlContext.GetPath & ".Initials")
                Case 2 : Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 3 : OpenHelp()
            End Select

            ' set cursor to default
            Me.Cursor = Cursors.Default

        Catch
            DisplayError("cmdMain_Click")

            ' set cursor to default
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub Liq_Tank_Resize(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Resize

    End Sub

End Class
