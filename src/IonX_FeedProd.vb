Option Compare Text

Imports ADSIMShared

<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_FeedProd"), System.Drawing.ToolboxBitmap(GetType(IonX_FeedProd), "IonX_FeedProd.ToolboxBitmap")> Public Class IonX_FeedProd
    Inherits UserControlBase


    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            ' Get the ID used with the current context
            If ControlContext.TypeName Like "*feed" Then
                Return 544
            Else
                Return 597
            End If
        End Get
    End Property

    'NOTE: The control is show before Flowsheet is set
    Protected Overrides Sub UserControl_Show()
        ' The control can be shown before it has a context, so there is nothing to load yet.
        If ControlContext Is Nothing Then Exit Sub
        Try

            ' Set the mouse pointer to the hourglass.
            Cursor = System.Windows.Forms.Cursors.WaitCursor

            'Set the properties of the controls
            LoadValues()

            'Update streams
            UpdateStreams()

            'Check against global variables
            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            ' Set the mouse pointer back to default.
            Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As System.Exception
            General.DisplayError("UserControl_Show")
            ' Set the mouse pointer back to default.
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub LoadValues()
        Try
            Dim varValues As Object

            'MODEL TYPE

            'Get valid values on-the-fly
            varValues = Flowsheet.Resolve(ControlContext.GetPath & "." & cboModelType.Tag)

            'Load drop down box
            General.LoadValidValues(cboModelType, varValues)

            varValues = Nothing


            'REPORTING

            With cboReporting
                .Items.Clear()
                .Items.Add("True")
                .Items.Add("False")
                ' CStr of a Boolean yields "True" or "False", which matches the items. Sorted is
                ' set, so the list shows "False" first.
                .Text = CStr(Flowsheet.[Global].Reporting.Value)
                ' Index 1 is the Report button. It stays disabled unless reporting is on.
                cmdMain.Item(1).Enabled = CBool(.Text)
            End With

        Catch ex As System.Exception
            General.DisplayError("LoadValues")
        End Try
    End Sub
    Private Sub UpdateStreams()

        Dim objStream As Object


        Dim strPath As String
        Dim strControlType As String

        strPath = ControlContext.GetPath
        strControlType = ControlContext.TypeName

        For Each objStream In Flowsheet.Streams

            With objStream

                ' With no wildcard and Option Compare Text, this is a case-insensitive equality
                ' test.
                If .TypeName Like "ionx_Material_Connection" Then

                    ' Option Compare Text makes Like case-insensitive, so "Feed" and "FEED" match
                    ' "*feed". A type matching neither "*feed" nor "*product" updates no stream.
                    If strControlType Like "*feed" Then

                        'Check that this stream is connected to the containing feed block
                        If .InputConnected AndAlso .InputBlockPort.Parent.GetPath Like strPath Then

                            'Update units if necessary
                            If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If

                            ' Only the first stream whose input is connected to this block is
                            ' updated; any later connected streams are left as they are.
                            Exit For

                        End If

                    ElseIf strControlType Like "*product" Then

                        'Check that this stream is connected to the containing product block
                        If .OutputConnected AndAlso .OutputBlockPort.Parent.GetPath Like strPath Then

                            'Update units if necessary
                            If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                                .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            End If

                            Exit For

                        End If

                    End If

                End If

            End With

        Next

    End Sub
    ''' <summary>
    ''' This gives the frame's size (385×145), not the control's (397×151).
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

    Private Sub cboReporting_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboReporting.SelectedIndexChanged
        ' IsInitializing is only true while InitializeComponent runs in the constructor. Later
        ' changes, including the one LoadValues makes, reach the check below, which skips the
        ' write when the value is unchanged.
        If IsInitializing Then Exit Sub
        ' Set the mouse pointer to the hourglass.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        'Update the value
        If Flowsheet.[Global].Reporting.Value <> CBool(cboReporting.Text) Then Flowsheet.[Global].Reporting.Value = CBool(cboReporting.Text)
        cmdMain.Item(1).Enabled = CBool(cboReporting.Text)

        ' Set the mouse pointer back to default.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cboModelType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModelType.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        ' Set the mouse pointer to the hourglass.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        'Update the value
        If Not (ControlContext.Model_Type.Value Like cboModelType.Text) Then
            ControlContext.Model_Type.Value = cboModelType.Text

            UpdateStreams()

        End If

        ' Set the mouse pointer back to default.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try


            ' Set the mouse pointer to the hourglass.
            Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Indexes come from SetIndex in the designer: 0 Specify, 1 Report, 2 Results, 3 Help.
            ' Any other index does nothing.
            Select Case Index

                'Specify view
                Case 0

                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

                    'Report
                Case 1

                    Simulation.LaunchFormView(ControlContext.GetPath & ".Report")

                    'Results
                Case 2

                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")

                Case 3

                    OpenHelp()

            End Select

            ' Set the mouse pointer back to default.
            Cursor = System.Windows.Forms.Cursors.Default

        Catch ex As System.Exception
            General.DisplayError("cmdMain_Click")
            ' Set the mouse pointer back to default.
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub
    Private Sub IonX_FeedProd_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

End Class
