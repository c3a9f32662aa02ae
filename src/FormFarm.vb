' Hosts the editor form that matches a simulation object's type inside this control, or lets the
' user pick a block or stream from the flowsheet when nothing matches. Setting ControlContext
' caches the application, simulation and flowsheet objects and calls UserControl_Show, which fills
' the status bar and asks ShowForm to find a row in sFormNames whose type list contains the
' object's TypeName. ShowForm creates that control by reflection, adds it to Controls and hands it
' the same context. bMatched and sMatched record the result, and the Help button and the picker
' read them. Option Compare Text makes every Like test here case-insensitive, so "gLayer" and
' "glayer" match alike.
Option Compare Text
Option Strict Off
Option Explicit On
Imports ADSIMShared
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' A UserControl that holds at most one hosted editor at a time in oOCX, placed under the toolbar.
''' </summary>
<System.Runtime.InteropServices.ProgId("SYBEREN380.FormFarm"), System.Drawing.ToolboxBitmap(GetType(FormFarm), "FormFarm.ToolboxBitmap")> Public Class FormFarm
	Inherits System.Windows.Forms.UserControl

	'= local variable(s) to hold property value(s) ===========================
    Private Const strHelpFile As String = "adslibref"
    'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
    Private m_ControlContext As Object 'ADSContextLib.Context
    Const sPreProgID As String = "SYBEREN380"
    Dim oSim As Object
    Dim oApp As Object
    Dim oFlow As Object
    ''' <summary>
    ''' Both flags must hold (bMatched true and sMatched not empty) before a hosted form is treated
    ''' as present.
    ''' </summary>
    Dim bMatched As Boolean 'there is a matching form
    Dim sMatched As String 'name of matched form (ProgID.ClassName)
    Const strHelpWin As String = "ref"
    ''' <summary>
    ''' Help topic ID, used only when no hosted form matched.
    ''' </summary>
    Const lHelpID As Integer = 755 'modify per control
    ''' <summary>
    ''' Highest used row of sFormNames; rows 1 to lNumForms are searched, so adding a form means
    ''' raising this value and filling the new last row.
    ''' </summary>
    Const lNumForms As Integer = 39
    ''' <summary>
    ''' Rows 0..39 by columns 0..2; column 1 holds the control class name and column 2 a
    ''' pipe-separated list of TypeNames. Row 0 and column 0 stay unused.
    ''' </summary>
    Dim sFormNames(lNumForms, 2) As String
    'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEDAF088CC7"'
    Dim oOCX As Object 'keep a reference to the new form
    ''' <summary>
    ''' Window handle whose caption SizeChanged sets; it is set from outside through OCXhWnd.
    ''' </summary>
    Private mOCXhWnd As Integer 'to show form contained within us
    Dim bUserControl_Show_Done As Boolean = False

    Public Property ControlContext() As Object
        Get
            ControlContext = m_ControlContext
        End Get
        Set(ByVal Value As Object)
            ' Setting a non-null context triggers the one-time show; setting Nothing only drops
            ' the cached objects.
            m_ControlContext = Value
            If Not m_ControlContext Is Nothing Then
                oApp = m_ControlContext.Application
                oSim = oApp.Simulation
                oFlow = oSim.Flowsheet
                Call UserControl_Show()
            Else
                oApp = Nothing
                oSim = Nothing
                oFlow = Nothing
            End If
        End Set
    End Property

    Private Sub cmdBlock_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBlock.Click
        ' Index 0 is the block picker and index 1 the stream picker.
        Dim Index As Short = cmdBlock.GetIndex(eventSender)

        On Error Resume Next

        bMatched = False
        sMatched = ""

        Dim sBlock As String
        Dim oObje As Object
        If Not ControlContext Is Nothing Then
            ' With no list selection the typed text is used, so a path typed by hand can be looked
            ' up too.
            If cboBlock(Index).SelectedIndex < 0 Then
                sBlock = cboBlock(Index).Text
            Else
                sBlock = VB6.GetItemString(cboBlock(Index), cboBlock(Index).SelectedIndex)
            End If
            Select Case Index
                Case 0 ' Block
                    oObje = oFlow.Blocks(sBlock)
                Case 1 ' Stream
                    oObje = oFlow.Streams(sBlock)
                Case Else
                    Exit Sub
            End Select

            With stbMain.Items("NameLabel")
                .Text = oObje.GetPath
                ' Width is the text width plus one "W" as padding, e.g. 120 px text and an 11 px
                ' "W" give 131.
                .Width = CInt(TextWidth(.Text) + TextWidth("W"))
                .ToolTipText = .Text
            End With
            With stbMain.Items("Type")
                .Text = oObje.TypeName
                .Width = CInt(TextWidth(.Text) + TextWidth("W"))
                .ToolTipText = .Text
            End With

            ' ShowForm sets bMatched and sMatched for the chosen block or stream.
            ShowForm(oObje)

        End If

        oObje = Nothing
        ' The picker is hidden either way; the fallback label appears only when no form matched.
        fraMain.Visible = False
        If Not (bMatched And sMatched <> "") Then
            lblMain.Visible = True
        End If
    End Sub

    Private Function TextWidth(ByVal Str As String) As Single
        ' Measures in pixels with this control's font, for the status bar widths.
        Using g As Graphics = Me.CreateGraphics
            TextWidth = g.MeasureString(Str,
                Me.Font).Width
        End Using
    End Function

    Private Sub tbrMain_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AllVar.Click, Copy.Click, Help.Click, Print.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim TI As ToolStripItem = eventSender
            Select Case TI.Name
                Case "AllVar"
                    ' The whole flowsheet opens its LocalVariables view; any other object opens
                    ' "<path>.AllVariables".
                    If ControlContext.TypeName Like "flowsheet" Then
                        oSim.LaunchFormView("LocalVariables")
                    Else
                        oSim.LaunchFormView(ControlContext.GetPath & ".AllVariables")
                    End If
                Case "Copy"
                    General.CopyWindow(Me.Handle.ToInt32)
                Case "Print"
                    PrintHelper.PrintWindow(Me.Handle.ToInt32)
                Case "Help"
                    ' A hosted form gives its own help; otherwise the general help file and this
                    ' control's topic ID are used.
                    If bMatched And sMatched <> "" Then
                        oOCX.OpenHelp()
                    Else
                        General.CallHelp2(ControlContext, strHelpFile, lHelpID, strHelpWin)
                    End If
            End Select
            ' The cursor is reset on both the normal and the error path.
            Me.Cursor = Cursors.Default
        Catch
            General.DisplayError("tbrMain_ButtonClick")
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    'UPGRADE_NOTE: Class_Initialize was upgraded to UserControl_Initialize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub UserControl_Initialize()
        'ex "Liq_HeatX","liq_heat_exchanger"
        sFormNames(1, 1) = "Liq_HeatX"
        ' Column 2 may list several types joined by "|", since ShowForm tests it as a substring
        ' rather than as an exact value.
        sFormNames(1, 2) = "liq_heat_exchanger"
        sFormNames(2, 1) = "AdOutConn"
        sFormNames(2, 2) = "Dynamics_Outlet_Connect"
        sFormNames(3, 1) = "AdInConn"
        sFormNames(3, 2) = "Dynamics_Inlet_Connect"
        sFormNames(4, 1) = "Liq_Valve"
        sFormNames(4, 2) = "liq_valve"
        sFormNames(5, 1) = "Liq_Tank"
        sFormNames(5, 2) = "liq_tank"
        sFormNames(6, 1) = "Liq_Split"
        sFormNames(6, 2) = "liq_split"
        sFormNames(7, 1) = "Liq_PDist"
        sFormNames(7, 2) = "liq_prod_distrib"
        sFormNames(8, 1) = "Liq_Mix"
        sFormNames(8, 2) = "liq_mix_multi"
        sFormNames(9, 1) = "Liq_Layer"
        sFormNames(9, 2) = "llayer"
        sFormNames(10, 1) = "Liq_Int"
        sFormNames(10, 2) = "liq_interaction"
        sFormNames(11, 1) = "Liq_FeedProd"
        ' "liq_feed" matches this row before row 12, while "liq_feed_distrib" is not a substring
        ' here and so reaches row 12.
        sFormNames(11, 2) = "liq_feed|liq_product"
        sFormNames(12, 1) = "Liq_FDist"
        sFormNames(12, 2) = "liq_feed_distrib"
        sFormNames(13, 1) = "Liq_Connect"
        sFormNames(13, 2) = "liq_Material_Connection"
        sFormNames(14, 1) = "Liq_Bed"
        sFormNames(14, 2) = "liq_bed"
        sFormNames(15, 1) = "IonX_Mix" '2.00
        ' Because the test is a substring match, a TypeName such as "ionx_mix_nr" would also land
        ' on this row.
        sFormNames(15, 2) = "ionx_mix_multi_nr|ionx_mix_nr2|ionx_mix_nr3" '2.00
        sFormNames(16, 1) = "IonX_Layer"
        sFormNames(16, 2) = "ilayer"
        sFormNames(17, 1) = "IonX_Int"
        sFormNames(17, 2) = "ionx_interaction"
        sFormNames(18, 1) = "IonX_FeedProd"
        sFormNames(18, 2) = "ionx_feed|ionx_product"
        sFormNames(19, 1) = "IonX_FDist"
        sFormNames(19, 2) = "ionx_feed_distrib"
        sFormNames(20, 1) = "IonX_Connect"
        sFormNames(20, 2) = "ionx_material_connection"
        sFormNames(21, 1) = "IonX_Valve"
        sFormNames(21, 2) = "ionx_valve_nr" '2.00
        sFormNames(22, 1) = "IonX_Split"
        sFormNames(22, 2) = "ionx_split_nr" '2.00
        sFormNames(23, 1) = "IonX_PDist"
        sFormNames(23, 2) = "ionx_prod_distrib"
        sFormNames(24, 1) = "IonX_Bed"
        sFormNames(24, 2) = "ionx_bed"
        sFormNames(25, 1) = "pCont"
        sFormNames(25, 2) = "p_control"
        sFormNames(26, 1) = "Static_Isotherm"
        sFormNames(26, 2) = "static_isotherm"
        sFormNames(27, 1) = "Gas_Tank_Void"
        sFormNames(27, 2) = "gas_tank_void"
        sFormNames(28, 1) = "Gas_Ramp"
        sFormNames(28, 2) = "gas_ramp"
        sFormNames(29, 1) = "Gas_Pump"
        sFormNames(29, 2) = "gas_pump"
        sFormNames(30, 1) = "Gas_Pipe"
        sFormNames(30, 2) = "gas_pipe"
        sFormNames(31, 1) = "Gas_Node"
        sFormNames(31, 2) = "gas_node"
        sFormNames(32, 1) = "Gas_Int"
        sFormNames(32, 2) = "gas_interaction"
        sFormNames(33, 1) = "Gas_HeatX"
        sFormNames(33, 2) = "gas_heat_exchanger"
        sFormNames(34, 1) = "Gas_Buffer"
        sFormNames(34, 2) = "gas_buffer_interaction"
        sFormNames(35, 1) = "Gas_Connect"
        sFormNames(35, 2) = "gas_Material_Connection"
        sFormNames(36, 1) = "Gas_FeedProd"
        sFormNames(36, 2) = "gas_feed|gas_product"
        sFormNames(37, 1) = "Gas_Layer" ' ControlName
        sFormNames(37, 2) = "gLayer" ' TypeName
        sFormNames(38, 1) = "Gas_Bed"
        sFormNames(38, 2) = "gas_bed"


        ' The last row is addressed through lNumForms, so it moves whenever lNumForms changes.
        sFormNames(lNumForms, 1) = "Gas_Valve" ' ** 2.0 ****
        sFormNames(lNumForms, 2) = "gas_valve" ' ** 2.0 ****
    End Sub
    Private Sub UserControl_Show()

        ' Errors skip the failing line, so the flag at the end is still set after a partial
        ' failure.
        On Error Resume Next
        ' This runs once per control, once it has a context. Both the ControlContext setter and
        ' VisibleChanged call it, and the flag is only set at the end.
        If bUserControl_Show_Done Or ControlContext Is Nothing Then Exit Sub

        Dim oObje As Object

        Dim lhWnd As Integer = General.GetOCXWhWnd(Me.Handle.ToInt32)
        Application.DoEvents()

        ' Cleared so a failed ShowForm leaves the no-match state.
        bMatched = False
        sMatched = ""

        If Not ControlContext Is Nothing Then
            'initialize preference items in statusbar
            With stbMain.Items("NameLabel")
                ' Status bar shows the context's own path and type before any form is hosted.
                .Text = ControlContext.GetPath
                .Width = CInt(TextWidth(.Text) + TextWidth("W"))
                .ToolTipText = .Text
            End With
            With stbMain.Items("Type")
                .Text = ControlContext.TypeName
                .Width = CInt(TextWidth(.Text) + TextWidth("W"))
                .ToolTipText = .Text
            End With

            ' Sets bMatched and sMatched, which the picker logic below depends on.
            ShowForm(ControlContext)
        End If
        Application.DoEvents()
        If Not (bMatched And sMatched <> "") Then
            ' Only a flowsheet context gets the block and stream picker; any other unmatched
            ' object just shows lblMain.
            If ControlContext.TypeName Like "flowsheet" Then

                cboBlock(0).Items.Clear()
                For Each oObje In oFlow.Blocks
                    cboBlock(0).Items.Add(oObje.GetPath)
                Next

                ' The first entry is preselected; an empty list disables its label, combo and
                ' button so no empty lookup can be made.
                If cboBlock(0).Items.Count > 0 Then
                    cboBlock(0).Text = VB6.GetItemString(cboBlock(0), 0)
                Else
                    lblBlock(0).Enabled = False
                    cboBlock(0).Enabled = False
                    cmdBlock(0).Enabled = False
                End If

                cboBlock(1).Items.Clear()
                For Each oObje In oFlow.Streams
                    cboBlock(1).Items.Add(oObje.GetPath)
                Next
                If cboBlock(1).Items.Count > 0 Then
                    cboBlock(1).Text = VB6.GetItemString(cboBlock(1), 0)
                Else
                    lblBlock(1).Enabled = False
                    cboBlock(1).Enabled = False
                    cmdBlock(1).Enabled = False
                End If

                ' The picker frame appears if at least one of the two lists has entries.
                If cboBlock(0).Enabled Or cboBlock(1).Enabled Then
                    fraMain.Visible = True
                Else
                    lblMain.Visible = True
                End If
                Application.DoEvents()
            Else
                lblMain.Visible = True
            End If
        End If
        oObje = Nothing

        bUserControl_Show_Done = True
    End Sub
    'UPGRADE_NOTE: Class_Terminate was upgraded to UserControl_Terminate. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Private Sub UserControl_Terminate()
        '*********************************************************************
        ' This event occurs when the control is removed form the memory
        '*********************************************************************
        oFlow = Nothing
        ' Dropping the cached simulation objects releases the COM references the setter took.
        oSim = Nothing
        oApp = Nothing
    End Sub
    ''' <summary>
    ''' Scans rows 1..lNumForms in order and hosts the first whose type list contains
    ''' oContext.TypeName; later rows are never checked once one matches.
    ''' </summary>
    Private Sub ShowForm(ByVal oContext As Object)
        Dim i As Integer
        Try
            bMatched = False
            sMatched = ""
            For i = 1 To lNumForms
                ' For TypeName "gas_pipe" the pattern "*gas_pipe*" matches row 30, so Gas_Pipe is
                ' created.
                If sFormNames(i, 2) Like "*" & oContext.TypeName & "*" Then
                    'display the desired form here
                    'give it the same context as we have
                    'need to show it somehow (within ourselves)
                    Dim oAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
                    ' The class name is qualified with this assembly's name; if no such type
                    ' exists, creation throws and the Catch reports it with bMatched still False.
                    oOCX = Activator.CreateInstance(oAssembly.GetType(oAssembly.GetName.Name & "." & sFormNames(i, 1)))
                    oOCX.Text = sFormNames(i, 1)
                    oOCX.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
                    ' Added to Controls before the context is set, so the new form already has a
                    ' parent when its ControlContext setter runs.
                    Me.Controls.Add(oOCX)

                    'pass our context to form
                    oOCX.ControlContext = oContext
                    'show it
                    oOCX.SetBounds(ClientRectangle.Left, ClientRectangle.Top + tbrMain.Height, oOCX.Width, oOCX.Height)
                    ' Lets pending window messages run before the form is made visible.
                    Application.DoEvents()
                    oOCX.Visible = True
                    bMatched = True
                    ' Recording the class name here is what allows the Help button to delegate to
                    ' oOCX.
                    sMatched = sFormNames(i, 1)
                    Exit Sub
                End If
            Next
        Catch
            General.DisplayError("ShowForm")
        End Try
    End Sub

    ''' <summary>
    ''' Plain holder for the window handle whose caption SizeChanged sets.
    ''' </summary>
    Public Property OCXhWnd() As Integer
        Get
            OCXhWnd = mOCXhWnd
        End Get
        Set(ByVal Value As Integer)
            mOCXhWnd = Value
        End Set
    End Property

    Private Sub FormFarm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        'attempt to fit the ocx within the win frame
        If Not (oOCX Is Nothing) Then
            ' The parent window is sized to the hosted form's width and to toolbar, status bar and
            ' form heights added up, e.g. 25 + 22 + 400 = 447.
            Call General.FitOCXWin(General.GetParent(Me.Handle), oOCX.Width, tbrMain.Height + stbMain.Height + oOCX.Height)
            'set the text
            General.SetWindowText(mOCXhWnd, "Configure Block/Stream " & ControlContext.GetPath)
            ' Unhooking makes this fitting run only once, on the first size change after a form is
            ' hosted.
            RemoveHandler Me.SizeChanged, AddressOf Me.FormFarm_SizeChanged
        End If
    End Sub

    Private Sub FormFarm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Covers the case where the context was set before the control could show; the guard in
        ' UserControl_Show stops a second run.
        If Me.Visible Then Call UserControl_Show()
    End Sub
End Class
