Option Compare Text
Option Strict Off
Option Explicit On

Imports ADSIM

<System.Runtime.InteropServices.ProgIdAttribute("SYBEREN380.Liq_FeedProd")> Partial Public Class Liq_FeedProd
	Inherits SYBEREN.UserControlBase
	
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            ' Any type name ending in feed, in any case, gets the feed page; all others, products
            ' included, get the other.
            If ControlContext.TypeName Like "*feed" Then
                Return 627
            Else
                Return 664
            End If
        End Get
    End Property
	
    Protected Overrides Sub UserControl_Show()
        'Called by the framework when Show method call is made from within the Control.
        If ControlContext Is Nothing Then Exit Sub
        ' The cursor is reset on both paths so an error never leaves the wait cursor showing.
        Try
            Cursor = Cursors.WaitCursor
            LoadValues()

            'Make sure that the streams on the flowsheet are in synch by
            'calling UpdateStreams
            UpdateStreams()

            'Re-validate the entire flowsheet - this will fix up any compile flags
            ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Cursor = Cursors.Default
        Catch
            Call ADSIMShared.General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try
    End Sub
	
    Private Sub LoadValues()
        Try

            'Get this object's parent object's path
            Dim ModelType As Object
            ' The Tag holds the variable name, giving a path of the form block path plus
            ' ".Model_Type".
            ModelType = Flowsheet.Resolve(ControlContext.GetPath & "." & cboModelType.Tag)

            'load all valid values into the cboModelType combo box
            ADSIMShared.General.LoadValidValues(cboModelType, ModelType)

            ModelType = Nothing

            With cboReporting
                .Items.Clear()
                ' The list is sorted, so False shows above True whatever the add order.
                .Items.Add("True")
                .Items.Add("False")
                'UPGRADE_WARNING: Couldn't resolve default property of object cboReporting.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                .Text = Flowsheet.Global.Reporting.Value
                ' The "True" or "False" text converts to Boolean implicitly under Option Strict
                ' Off; the Report button is live only while reporting is on.
                cmdMain(1).Enabled = .Text
            End With
        Catch
            Call ADSIMShared.General.DisplayError("LoadValues")
        End Try
    End Sub
	
	Private Sub UpdateStreams()
        Dim Str As Object
        Dim ThisContextPath As String = ControlContext.GetPath
        Dim ThisContextTypeName As String = ControlContext.TypeName
		
		For	Each Str In Flowsheet.Streams
            Select Case Str.TypeName
                Case "liq_Material_Connection"
                    ' Feed blocks set the source end of a stream and product blocks the
                    ' destination end; any other type name changes nothing.
                    If ThisContextTypeName Like "*feed" Then
                        If Str.InputConnected Then
                            ' Like with a plain path compares whole strings, and Option Compare
                            ' Text makes the match case-insensitive.
                            If Str.InputBlockPort.Parent.GetPath Like ThisContextPath Then
                                ' Writes only on a real change, so repeated Show calls leave
                                ' streams that are already in step untouched.
                                If Not (Str.Source_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    Str.Source_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                                ' Stops at the first matching stream, so any later stream attached
                                ' to this block keeps its old unit type.
                                Exit Sub
                            End If
                        End If
                    ElseIf ThisContextTypeName Like "*product" Then
                        If Str.OutputConnected Then
                            If Str.OutputBlockPort.Parent.GetPath Like ThisContextPath Then
                                If Not (Str.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value) Then
                                    Str.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                                End If
                                Exit Sub
                            End If
                        End If
                    End If
            End Select
        Next Str
    End Sub
	
    ''' <summary>
    ''' Reports the frame's size, which is a few pixels smaller than the control's own 397 by 151.
    ''' </summary>
    Public ReadOnly Property FormHeight() As Integer
        Get
            'This property is used to retrieve the height of this user control.
            FormHeight = fraMain.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            'This property is used to retrieve the width of this user control.
            FormWidth = fraMain.Width
        End Get
    End Property

    Private Sub cboReporting_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboReporting.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        Cursor = Cursors.WaitCursor
        'UPGRADE_WARNING: Couldn't resolve default property of object cboReporting.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Flowsheet.Global.Reporting.Value <> CBool(cboReporting.Text) Then
            'UPGRADE_WARNING: Couldn't resolve default property of object cboReporting.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object cmdMain.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'

            'Have to do this first otherwise selection changed forces a toggle of the checkbox
            Flowsheet.Global.Reporting.Value = CBool(cboReporting.Text)
        End If
        ' Runs even when the value did not change, such as when LoadValues sets the text, so the
        ' Report button always follows the selection.
        cmdMain(1).Enabled = cboReporting.Text
        Cursor = Cursors.Default
    End Sub

    Private Sub cboModelType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboModelType.SelectedIndexChanged
        ' Skips events raised while the designer code builds the control.
        If IsInitializing Then Exit Sub

        Cursor = Cursors.WaitCursor
		
        'Check if the model type value needs to be updated
        If Not (ControlContext.Model_Type.Value Like cboModelType.Text) Then
            'Update context's Model type value
            ControlContext.Model_Type.Value = cboModelType.Text
			
            'Make sure that the "feed/product" this context is connected to
            'has its appropriate unit type value changed
            UpdateStreams()
        End If
		
        Cursor = Cursors.Default
    End Sub
	
    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Indexes come from SetIndex in the designer: 0 Specify, 1 Report, 2 Results, 3 Help; any
        ' other index does nothing.
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Cursor = Cursors.WaitCursor

            Select Case Index
                Case 0
                    'Launch form for specification
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1
                    'Launch form for report
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Report")
                Case 2
                    'Launch form for results
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 3
                    'Launch form for help
                    OpenHelp()
            End Select

            Cursor = Cursors.Default

        Catch
            Call ADSIMShared.General.DisplayError("cmdMain_Click")
            Cursor = Cursors.Default
        End Try
    End Sub
	
    Private Sub Liq_FeedProd_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
End Class
