' Binds a panel of option combo boxes to isotherm properties of the current flowsheet object and
' writes user selections back to them. On show, LoadValues fills each combo from the property
' named by its Tag. EnableControls then greys out the combos that do not apply to the phase chosen
' in combo 0. Each selection change writes the text to its property and re-runs the enabling when
' combo 0 changes. It also warns through Check_CounterIon when an ion-exchange phase has no
' counter ion component. Option Compare Text makes every Like test here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Imports ADSIMShared

<ProgId("SYBEREN380.Static_Isotherm"), _
  System.Drawing.ToolboxBitmap(GetType(Static_Isotherm), "Static_Isotherm.ToolboxBitmap")> _
Public Class Static_Isotherm
    Inherits UserControlBase
    ''' <summary>
    ''' True only while LoadValues fills a combo, so the change handler ignores selection changes
    ''' that the loading itself raises instead of writing them back.
    ''' </summary>
    Private IsLoading As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    ''' <summary>
    ''' Scans the component list for one matching "counterion" in any letter case. It only warns and
    ''' changes nothing.
    ''' </summary>
    Private Sub Check_CounterIon()
        Try
            Dim I As Object

            Dim found As Boolean = False
            For Each I In ControlContext.Componentlist.Components
                If I Like "counterion" Then
                    found = True
                    Exit For
                End If
            Next I

            If Not found Then
                MsgBox("There is no component named ""CounterIon"" in" & vbCrLf & "the current component list " & ControlContext.Componentlist.Value & "!" & vbCrLf _
                & vbCrLf & "Please add this component to complete the specification.", MsgBoxStyle.Exclamation, "No Counter Ion")
            End If

        Catch ex As Exception
            General.DisplayError("Check_CounterIon")
        End Try
    End Sub

    Protected Overrides ReadOnly Property HelpID() As Integer
        Get
            Return 694
        End Get
    End Property

    Protected Overrides Sub UserControl_Show()
        If ControlContext Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor

            ' Values load before EnableControls because the enabling reads the phase text that
            ' loading puts into combo 0.
            LoadValues()
            EnableControls()

            BaseGlobalCheck(Flowsheet)

            Cursor = Cursors.Default

        Catch ex As Exception
            General.DisplayError("UserControl_Show")
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub EnableControls()
        ' Without wildcards this is an exact match, so "gas (CSS Models)" enables combo 3 but not
        ' combo 1. Combo 2 below uses "gas*" and is enabled for both gas phases.
        cboOption(1).Enabled = cboOption(0).Text Like "gas"
        lblOption(1).Enabled = cboOption(1).Enabled

        cboOption(3).Enabled = cboOption(0).Text Like "gas (CSS Models)"
        lblOption(3).Enabled = cboOption(3).Enabled

        cboOption(4).Enabled = cboOption(0).Text Like "liquid"
        lblOption(4).Enabled = cboOption(4).Enabled
        cboOption(5).Enabled = cboOption(0).Text Like "ionx"
        lblOption(5).Enabled = cboOption(5).Enabled
        cboOption(2).Enabled = cboOption(0).Text Like "gas*"
        lblOption(2).Enabled = cboOption(2).Enabled
    End Sub

    Private Sub LoadValues()
        Try
            'load all combo boxes...
            Dim gPropValue As Object
            For Each gCbo As ComboBox In cboOption
                ' Each combo's Tag names its property under the current context path, for example
                ' path & ".isotherm_phase".
                gPropValue = Flowsheet.Resolve(ControlContext.GetPath & "." & gCbo.Tag)
                IsLoading = True
                General.LoadValidValues(gCbo, gPropValue)
                IsLoading = False

                ' The check runs only after the combo is filled, so the warning reflects the
                ' stored phase.
                If gCbo.Tag Like "isotherm_phase" And gCbo.Text Like "ionx*" Then
                    Check_CounterIon()
                End If
            Next gCbo
            gPropValue = Nothing
        Catch ex As Exception
            General.DisplayError("LoadValues")
        End Try
    End Sub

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
        ' IsInitializing is set around InitializeComponent, so events raised while the designer
        ' builds the combos are ignored.
        If IsInitializing Then Exit Sub
        If IsLoading Then Exit Sub

        Dim Index As Short = cboOption.GetIndex(eventSender)
        Try
            Cursor = Cursors.WaitCursor

            With cboOption(Index)
                Dim gProp As Object
                gProp = Flowsheet.Resolve(ControlContext.GetPath & "." & .Tag)
                ' The property is written only when its value differs from the text, ignoring
                ' case, so reselecting the same entry causes no write.
                If Not gProp.Value Like .Text Then
                    gProp.Value = .Text
                    'Check enable/disable
                    If Index = 0 Then
                        EnableControls()
                    End If
                End If
                ' And binds tighter than Or, so this is true either for the phase combo showing an
                ' "ionx" phase or for any combo whose Tag starts with "ionx".
                If .Tag Like "isotherm_phase" And .Text Like "ionx*" Or .Tag Like "ionx*" Then
                    Check_CounterIon()
                End If
                gProp = Nothing
            End With
            Cursor = Cursors.Default
        Catch ex As Exception
            General.DisplayError("cboOption_Click")
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Dim Index As Short = cmdMain.GetIndex(eventSender)

        Try
            Cursor = Cursors.WaitCursor
            ' Indexes 0 and 1 open the Specify and Results views under the same context path, and
            ' 2 opens help.
            Select Case Index
                Case 0 'Specify
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")
                Case 1 'Results
                    Simulation.LaunchFormView(ControlContext.GetPath & ".Results")
                Case 2 'Help
                    OpenHelp()
            End Select
            Cursor = Cursors.Default
        Catch ex As Exception
            General.DisplayError("cmdMain_Click")
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Static_Isotherm_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub

End Class
