' A property page for a gas tank block in a flowsheet simulation. When shown, it fills each
' dropdown from the flowsheet variable named by its Tag. It then fixes composition specs: every Mc
' becomes free, the component with the largest vapour mole fraction keeps a free Y, and all other
' Y values become initial. Next it enables the controls that depend on the heat effect and copies
' the block's model type onto the connected gas material streams. Later dropdown edits are written
' back through the same Tag paths.
Option Compare Text

Imports ADSIMShared.General
Imports ADSIMShared.Connections
Imports ADSIMShared.Collections
Imports ADSIMShared.ADGeneral
Imports ADSIMShared.Constants
Imports ADSIMShared.Component

<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Tank_Void"),
ToolboxBitmap(GetType(Gas_Tank_Void), "Gas_Tank_Void.ToolboxBitmap")>
Public Class Gas_Tank_Void
    Inherits UserControlBase

#Region " UserControl Overrides"
    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 520
        End Get
    End Property

    ''' <summary>
    ''' Exits without doing anything when no block is bound. LoadValues must run before
    ''' EnableControls, because EnableControls reads the combo text that LoadValues fills in. The
    ''' cursor is reset on both the normal path and the error path.
    ''' </summary>
    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            LoadValues()
            EnableControls()
            UpdateStreams()
            BaseGlobalCheck(Flowsheet)
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("UserControl_Show")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Private Declarations "

    Private Sub EnableControls()
        ' Under Option Compare Text, Like with a pattern that has no wildcards is a
        ' case-insensitive equality test. So "Adiabatic" or "ADIABATIC" in box 2 disables box 3
        ' and its label.
        cboOption(3).Enabled = Not Me.cboOption(2).Text Like "adiabatic"
        Me.lblOption(3).Enabled = Me.cboOption(3).Enabled
    End Sub

    Private Sub LoadValues()
        Try
            ' UI Dropdown Fields
            For Each cbo As ComboBox In cboOption
                ' The Tag is appended to the block path, so a Tag of "Model_Type" resolves "<block
                ' path>.Model_Type". Its valid values populate that dropdown.
                LoadValidValues(cbo, Flowsheet.Resolve(ControlContext.GetPath() & "." & cbo.Tag))
            Next
            Dim VapourComponent As String = ""
            ' Starts far below any mole fraction, so the first component always replaces it.
            Dim MaxConcentration As Double = -999999
            ' Picks the component with the largest Y in kmol/kmol. On ties the first one listed
            ' wins. If there are no components, VapourComponent stays empty and the next loop does
            ' nothing.
            For Each comp In ControlContext.Componentlist.Components
                If ControlContext.Y(comp).Value("kmol/kmol") > MaxConcentration Then
                    MaxConcentration = ControlContext.Y(comp).Value("kmol/kmol")
                    VapourComponent = CStr(comp)
                End If
            Next

            ' Specs are compared in lower case and written only when they differ, so a block that
            ' already matches is left untouched.
            For Each comp In ControlContext.Componentlist.Components
                If LCase(ControlContext.Mc(comp).Spec) <> "free" Then
                    ControlContext.Mc(comp).Spec = "Free"
                End If
                ' Select Case compares the component with VapourComponent as text under Option
                ' Compare Text. Only the single chosen component takes the free branch.
                Select Case comp
                    Case VapourComponent
                        If LCase(ControlContext.Y(comp).Spec) <> "free" Then
                            ControlContext.Y(comp).Spec = "Free"
                        End If
                    Case Else
                        If LCase(ControlContext.Y(comp).Spec) <> "initial" Then
                            ControlContext.Y(comp).Spec = "Initial"
                        End If
                End Select
            Next

        Catch ex As Exception
            DisplayError("LoadValues")
        End Try
    End Sub

    Private Sub UpdateStreams()
        'Since this block is a Source and/or Destination Connected block, we need
        'to make sure its connected streams have the proper Source Unit Type and 
        'Destination Unit Type properites.

        Dim path As String = ControlContext.GetPath
        ' Late-bound, so members such as TypeName and InputBlockPort are resolved at run time on
        ' each stream.
        Dim Strm As Object
        For Each Strm In Flowsheet.Streams
            With Strm
                If .TypeName Like "gas_Material_Connection" Then
                    'Update the Source Unit Type...
                    If Strm.InputConnected AndAlso _
                       .InputBlockPort.Parent.GetPath Like path AndAlso _
                       Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                        ' Written only when the stream's value differs from the block's model
                        ' type. A stream attached at both ends to this block gets both its source
                        ' and destination types updated.
                        .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                    End If

                    'Update the Destination Unit Type...
                    If .OutputConnected AndAlso _
                       .OutputBlockPort.Parent.GetPath Like path AndAlso _
                       Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then
                        .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                    End If
                End If
            End With
        Next
    End Sub

#End Region

#Region " Controls' Interaction Code "

    ''' <summary>
    ''' Both sizes come from the fraMain frame, not from the control's own bounds.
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

    Private Sub cboOption_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOption.SelectedIndexChanged
        ' Skipped while the page is initializing, so filling the dropdowns does not write values
        ' back to the flowsheet.
        If IsInitializing Then Exit Sub
        Dim Index As Short = cboOption.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor
            With cboOption(Index)
                Dim item As Object = Flowsheet.Resolve(ControlContext.GetPath() & "." & .Tag)
                ' The resolved variable is written only when the text actually changed. A
                ' Heat_Effect change refreshes the enabled state, and a Model_Type change re-syncs
                ' the connected streams.
                If Not item.Value Like .Text Then
                    item.Value = .Text
                    If .Tag Like "Heat_Effect" Then
                        EnableControls()
                    End If
                    If .Tag Like "Model_Type" Then
                        UpdateStreams()
                    End If
                End If
            End With
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("cboOption_SelectedIndexChanged")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Buttons 0, 1 and 3 open the Specify, Initials and Results forms under the block
            ' path. Button 2 initializes the unit, and button 4 opens help.
            Select Case Index
                Case 0 : Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1 : Simulation.LaunchFormView(ControlContext.GetPath & ".Initials")
                Case 2 : ControlContext.Initialize_Unit()
                Case 3 : Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 4 : OpenHelp()
            End Select
            Me.Cursor = Cursors.Default
        Catch
            DisplayError("cmdMain_Click")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Gas_Tank_Void_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

#End Region


End Class
