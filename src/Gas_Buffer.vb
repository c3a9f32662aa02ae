' Runs the configuration panel for one flowsheet unit. When shown, it fills each option combo from
' the variable named by that combo's Tag under the unit's path, enables or disables the dependent
' option, copies the unit's model type onto connected gas material streams, and runs a global
' check. A combo change writes straight back to its variable and, for heat effect or model type,
' refreshes the enabled controls or the stream labels. Option Compare Text makes every Like test
' here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Buffer"), System.Drawing.ToolboxBitmap(GetType(Gas_Buffer), "Gas_Buffer.ToolboxBitmap")> Partial Public Class Gas_Buffer
    Inherits UserControlBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        ' The flag stays set while InitializeComponent builds the combos, so the selection handler
        ' ignores those changes and writes nothing back to the model.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    ''***** Context menu help *****
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 449
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
        ' Handle the control context being Nothing.
        If ControlContext Is Nothing Then Exit Sub

        Try
            ' Each handler sets the wait cursor and also restores it in its Catch, so an error
            ' cannot leave the busy cursor showing.
            Me.Cursor = Cursors.WaitCursor

            Call LoadValues()
            Call EnableControls()
            Call UpdateStreams()
            ' The global check runs last, after values, enabling and stream labels are updated.
            Call ADSIMChecks.BaseGlobalCheck(Flowsheet)

            Me.Cursor = Cursors.Default
        Catch
            Call ADSIMShared.General.DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub EnableControls()
        ' Because of Option Compare Text, any capitalisation of "adiabatic" in option 2 disables
        ' option 3 and its label.
        cboOption(3).Enabled = Not cboOption(2).Text Like "adiabatic"
        lblOption(3).Enabled = cboOption(3).Enabled
    End Sub

    Private Sub LoadValues()
        Dim Option_ As System.Windows.Forms.ComboBox
        Dim Variable As Object
        Dim Component As Object
        Dim VapourComponent As String = "" 'Simplifying assumption
        Dim MaxConcentration As Double = -999999 'Highest vapour fraction component

        Try
            'Load combo options
            For Each Option_ In cboOption
                ' Each combo's Tag holds the name of the variable below the unit's path that the
                ' combo shows and edits.
                Variable = Flowsheet.Resolve(ControlContext.GetPath & "." & Option_.Tag)
                Call ADSIMShared.General.LoadValidValues(Option_, Variable)
            Next Option_

            Variable = Nothing

            ' The strict greater-than keeps the first component on ties. With Y values 0.2, 0.7
            ' and 0.7, the second component is chosen. If the list is empty, VapourComponent stays
            ' blank.
            For Each Component In ControlContext.Componentlist.Components
                If ControlContext.Y(Component).Value("kmol/kmol") > MaxConcentration Then
                    MaxConcentration = ControlContext.Y(Component).Value("kmol/kmol")
                    VapourComponent = Component
                End If
            Next Component

            ' Every Mc is set to free. Only the component with the highest vapour fraction has Y
            ' set to Free; every other component's Y is set to Initial.
            For Each Component In ControlContext.Componentlist.Components
                'Not recalculated
                If Not ControlContext.Mc(Component).Spec Like "free" Then
                    ControlContext.Mc(Component).Spec = "free"
                End If

                If Component = VapourComponent Then
                    ControlContext.Y(Component).Spec = "Free"
                Else
                    ControlContext.Y(Component).Spec = "Initial"
                End If
            Next Component
        Catch
            Call ADSIMShared.General.DisplayError("LoadValues")
        End Try
    End Sub

    Private Sub UpdateStreams()
        Dim Stream As Object
        Dim ControlPath As String = ControlContext.GetPath

        ' Only gas material connections are changed. A stream gets the unit's model type at the
        ' source end, the destination end, or both, depending on which of its ports belong to this
        ' unit.
        For Each Stream In Flowsheet.Streams
            If Stream.TypeName Like "gas_Material_Connection" Then
                'Set the source unit type
                If Stream.InputConnected Then
                    If Stream.InputBlockPort.Parent.GetPath Like ControlPath Then
                        ' The value is written only when it differs, which avoids needless changes
                        ' to the stream.
                        If Not Stream.Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                            Stream.Source_Unit_Type.Value = ControlContext.Model_Type.Value
                        End If
                    End If
                End If

                'Set the destination unit type
                If Stream.OutputConnected Then
                    If Stream.OutputBlockPort.Parent.GetPath Like ControlPath Then
                        If Not Stream.Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                            Stream.Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                        End If
                    End If
                End If
            End If
        Next Stream
    End Sub

    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Suspend controls' updates until all data values have been displayed
        If IsInitializing Then Exit Sub

        ' cboOption is a control array, and GetIndex returns the position of the combo that raised
        ' the event.
        Dim Index As Short = cboOption.GetIndex(eventSender)
        Dim Variable As Object
        Dim Option_ As System.Windows.Forms.ComboBox

        Try
            Me.Cursor = Cursors.WaitCursor

            'Set the variable value
            Option_ = cboOption(Index)
            Variable = Flowsheet.Resolve(ControlContext.GetPath & "." & Option_.Tag)

            ' The variable is updated, and the follow-up refresh runs, only when the combo text
            ' differs from the stored value, case-insensitively.
            If Not Variable.Value Like Option_.Text Then
                'Update the variable
                Variable.Value = Option_.Text

                'If changing heat effects, need to redefine the variables
                If Option_.Tag Like "Heat_Effect" Then
                    Call EnableControls()
                End If

                'Update a connecting streams incase the model type has changed.
                If Option_.Tag Like "Model_Type" Then
                    Call UpdateStreams()
                End If
            End If

            Variable = Nothing
            Option_ = Nothing

            Me.Cursor = Cursors.Default
        Catch
            Call ADSIMShared.General.DisplayError("cboOption_SelectedIndexChanged")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Indexes 0, 1 and 3 open the unit's Specify, Initials and Results forms by path.
            ' Index 2 runs the unit's initialisation, and index 4 opens help. Any other index does
            ' nothing.
            Select Case Index
                Case 0 : Call Simulation.LaunchFormView(ControlContext.GetPath & ".Specify") 'Open the specify table
                Case 1 : Call Simulation.LaunchFormView(ControlContext.GetPath & ".Initials") 'open the presets
                Case 2 : Call ControlContext.Initialize_Unit() 'Run the initialise script
                Case 3 : Call Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 4 : Call OpenHelp() 'Get Help
            End Select

            Me.Cursor = Cursors.Default
        Catch
            Call ADSIMShared.General.DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Gas_Buffer_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

    Public ReadOnly Property FormHeight() As Integer
        Get
            ' The result is returned by assigning to the property name. It is the control's
            ' current height in pixels.
            FormHeight = Me.Height
        End Get
    End Property

    Public ReadOnly Property FormWidth() As Integer
        Get
            FormWidth = Me.Width
        End Get
    End Property
End Class
