<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IonX_Layer
#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()

        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False

    End Sub
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            UserControl_Terminate()
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _cmdButtons_7 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_6 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_5 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_4 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdButtons_1 As System.Windows.Forms.Button
    Friend WithEvents _txtOption_1 As System.Windows.Forms.TextBox
    Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
    Friend WithEvents _fraTab_0 As System.Windows.Forms.GroupBox
    Friend WithEvents _stbOption_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
    Friend WithEvents _fraTab_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _stbOption_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents _cboOption_3 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_4 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_6 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_5 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblOption_3 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_4 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_6 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_5 As System.Windows.Forms.Label
    Friend WithEvents _fraTab_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _stbOption_TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents _cboOption_7 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblOption_7 As System.Windows.Forms.Label
    Friend WithEvents _fraTab_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _stbOption_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lstProc As System.Windows.Forms.ListBox
    Friend WithEvents lblProc As System.Windows.Forms.Label
    Friend WithEvents _fraTab_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _stbOption_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents stbOption As System.Windows.Forms.TabControl
    Public cdgMainOpen As System.Windows.Forms.OpenFileDialog
    Public cdgMainSave As System.Windows.Forms.SaveFileDialog
    Public cdgMainFont As System.Windows.Forms.FontDialog
    Public cdgMainColor As System.Windows.Forms.ColorDialog
    Public cdgMainPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents cmdButtons As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents fraTab As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents txtOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._cmdButtons_7 = New System.Windows.Forms.Button
        Me._cmdButtons_6 = New System.Windows.Forms.Button
        Me._cmdButtons_5 = New System.Windows.Forms.Button
        Me._cmdButtons_4 = New System.Windows.Forms.Button
        Me._cmdButtons_3 = New System.Windows.Forms.Button
        Me._cmdButtons_2 = New System.Windows.Forms.Button
        Me._cmdButtons_1 = New System.Windows.Forms.Button
        Me.fraMain = New System.Windows.Forms.GroupBox
        Me.stbOption = New System.Windows.Forms.TabControl
        Me._stbOption_TabPage0 = New System.Windows.Forms.TabPage
        Me._fraTab_0 = New System.Windows.Forms.GroupBox
        Me._txtOption_1 = New System.Windows.Forms.TextBox
        Me._cboOption_0 = New System.Windows.Forms.ComboBox
        Me._lblOption_1 = New System.Windows.Forms.Label
        Me._lblOption_0 = New System.Windows.Forms.Label
        Me._stbOption_TabPage1 = New System.Windows.Forms.TabPage
        Me._fraTab_1 = New System.Windows.Forms.GroupBox
        Me._cboOption_2 = New System.Windows.Forms.ComboBox
        Me._lblOption_2 = New System.Windows.Forms.Label
        Me._stbOption_TabPage2 = New System.Windows.Forms.TabPage
        Me._fraTab_2 = New System.Windows.Forms.GroupBox
        Me._cboOption_3 = New System.Windows.Forms.ComboBox
        Me._cboOption_4 = New System.Windows.Forms.ComboBox
        Me._cboOption_6 = New System.Windows.Forms.ComboBox
        Me._cboOption_5 = New System.Windows.Forms.ComboBox
        Me._lblOption_3 = New System.Windows.Forms.Label
        Me._lblOption_4 = New System.Windows.Forms.Label
        Me._lblOption_6 = New System.Windows.Forms.Label
        Me._lblOption_5 = New System.Windows.Forms.Label
        Me._stbOption_TabPage3 = New System.Windows.Forms.TabPage
        Me._fraTab_3 = New System.Windows.Forms.GroupBox
        Me._cboOption_7 = New System.Windows.Forms.ComboBox
        Me._lblOption_7 = New System.Windows.Forms.Label
        Me._stbOption_TabPage4 = New System.Windows.Forms.TabPage
        Me._fraTab_4 = New System.Windows.Forms.GroupBox
        Me.lstProc = New System.Windows.Forms.ListBox
        Me.lblProc = New System.Windows.Forms.Label
        Me.cdgMainOpen = New System.Windows.Forms.OpenFileDialog
        Me.cdgMainSave = New System.Windows.Forms.SaveFileDialog
        Me.cdgMainFont = New System.Windows.Forms.FontDialog
        Me.cdgMainColor = New System.Windows.Forms.ColorDialog
        Me.cdgMainPrint = New System.Windows.Forms.PrintDialog
        Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdButtons = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fraTab = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.fraMain.SuspendLayout()
        Me.stbOption.SuspendLayout()
        Me._stbOption_TabPage0.SuspendLayout()
        Me._fraTab_0.SuspendLayout()
        Me._stbOption_TabPage1.SuspendLayout()
        Me._fraTab_1.SuspendLayout()
        Me._stbOption_TabPage2.SuspendLayout()
        Me._fraTab_2.SuspendLayout()
        Me._stbOption_TabPage3.SuspendLayout()
        Me._fraTab_3.SuspendLayout()
        Me._stbOption_TabPage4.SuspendLayout()
        Me._fraTab_4.SuspendLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdButtons_7
        '
        Me._cmdButtons_7.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_7, CType(7, Short))
        Me._cmdButtons_7.Location = New System.Drawing.Point(536, 208)
        Me._cmdButtons_7.Name = "_cmdButtons_7"
        Me._cmdButtons_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_7.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_7.TabIndex = 8
        Me._cmdButtons_7.Text = "Help"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_7, "Open help")
        Me._cmdButtons_7.UseVisualStyleBackColor = False
        '
        '_cmdButtons_6
        '
        Me._cmdButtons_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_6, CType(6, Short))
        Me._cmdButtons_6.Location = New System.Drawing.Point(536, 176)
        Me._cmdButtons_6.Name = "_cmdButtons_6"
        Me._cmdButtons_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_6.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_6.TabIndex = 7
        Me._cmdButtons_6.Text = "Save"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_6, "Save a layer configuration")
        Me._cmdButtons_6.UseVisualStyleBackColor = False
        '
        '_cmdButtons_5
        '
        Me._cmdButtons_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_5, CType(5, Short))
        Me._cmdButtons_5.Location = New System.Drawing.Point(536, 144)
        Me._cmdButtons_5.Name = "_cmdButtons_5"
        Me._cmdButtons_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_5.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_5.TabIndex = 6
        Me._cmdButtons_5.Text = "Open"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_5, "Open a previously saved configuration")
        Me._cmdButtons_5.UseVisualStyleBackColor = False
        '
        '_cmdButtons_4
        '
        Me._cmdButtons_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_4, CType(4, Short))
        Me._cmdButtons_4.Location = New System.Drawing.Point(536, 112)
        Me._cmdButtons_4.Name = "_cmdButtons_4"
        Me._cmdButtons_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_4.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_4.TabIndex = 5
        Me._cmdButtons_4.Text = "Results"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_4, "Open the results table")
        Me._cmdButtons_4.UseVisualStyleBackColor = False
        '
        '_cmdButtons_3
        '
        Me._cmdButtons_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_3, CType(3, Short))
        Me._cmdButtons_3.Location = New System.Drawing.Point(536, 80)
        Me._cmdButtons_3.Name = "_cmdButtons_3"
        Me._cmdButtons_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_3.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_3.TabIndex = 4
        Me._cmdButtons_3.Text = "Initialize"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_3, "Copy the 1st node's initials to the others")
        Me._cmdButtons_3.UseVisualStyleBackColor = False
        '
        '_cmdButtons_2
        '
        Me._cmdButtons_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_2, CType(2, Short))
        Me._cmdButtons_2.Location = New System.Drawing.Point(536, 48)
        Me._cmdButtons_2.Name = "_cmdButtons_2"
        Me._cmdButtons_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_2.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_2.TabIndex = 3
        Me._cmdButtons_2.Text = "Initials"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_2, "Modify the 1st node's initials")
        Me._cmdButtons_2.UseVisualStyleBackColor = False
        '
        '_cmdButtons_1
        '
        Me._cmdButtons_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_1, CType(1, Short))
        Me._cmdButtons_1.Location = New System.Drawing.Point(536, 16)
        Me._cmdButtons_1.Name = "_cmdButtons_1"
        Me._cmdButtons_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_1.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_1.TabIndex = 1
        Me._cmdButtons_1.Text = "Specify"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_1, "Modify constant variables")
        Me._cmdButtons_1.UseVisualStyleBackColor = False
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me._cmdButtons_7)
        Me.fraMain.Controls.Add(Me._cmdButtons_6)
        Me.fraMain.Controls.Add(Me._cmdButtons_5)
        Me.fraMain.Controls.Add(Me._cmdButtons_4)
        Me.fraMain.Controls.Add(Me._cmdButtons_3)
        Me.fraMain.Controls.Add(Me._cmdButtons_2)
        Me.fraMain.Controls.Add(Me._cmdButtons_1)
        Me.fraMain.Controls.Add(Me.stbOption)
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(6, 0)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(641, 249)
        Me.fraMain.TabIndex = 0
        Me.fraMain.TabStop = False
        '
        'stbOption
        '
        Me.stbOption.Controls.Add(Me._stbOption_TabPage0)
        Me.stbOption.Controls.Add(Me._stbOption_TabPage1)
        Me.stbOption.Controls.Add(Me._stbOption_TabPage2)
        Me.stbOption.Controls.Add(Me._stbOption_TabPage3)
        Me.stbOption.Controls.Add(Me._stbOption_TabPage4)
        Me.stbOption.ItemSize = New System.Drawing.Size(42, 21)
        Me.stbOption.Location = New System.Drawing.Point(8, 16)
        Me.stbOption.Name = "stbOption"
        Me.stbOption.SelectedIndex = 0
        Me.stbOption.Size = New System.Drawing.Size(521, 225)
        Me.stbOption.TabIndex = 2
        '
        '_stbOption_TabPage0
        '
        Me._stbOption_TabPage0.Controls.Add(Me._fraTab_0)
        Me._stbOption_TabPage0.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage0.Name = "_stbOption_TabPage0"
        Me._stbOption_TabPage0.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage0.TabIndex = 0
        Me._stbOption_TabPage0.Text = "General"
        '
        '_fraTab_0
        '
        Me._fraTab_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_0.Controls.Add(Me._txtOption_1)
        Me._fraTab_0.Controls.Add(Me._cboOption_0)
        Me._fraTab_0.Controls.Add(Me._lblOption_1)
        Me._fraTab_0.Controls.Add(Me._lblOption_0)
        Me._fraTab_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_0, CType(0, Short))
        Me._fraTab_0.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_0.Name = "_fraTab_0"
        Me._fraTab_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_0.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_0.TabIndex = 9
        Me._fraTab_0.TabStop = False
        '
        '_txtOption_1
        '
        Me._txtOption_1.AcceptsReturn = True
        Me._txtOption_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_1, CType(1, Short))
        Me._txtOption_1.Location = New System.Drawing.Point(420, 17)
        Me._txtOption_1.MaxLength = 0
        Me._txtOption_1.Name = "_txtOption_1"
        Me._txtOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_1.Size = New System.Drawing.Size(81, 20)
        Me._txtOption_1.TabIndex = 11
        Me._txtOption_1.TabStop = False
        Me._txtOption_1.Tag = "Nodes"
        Me._txtOption_1.Text = "20"
        Me._txtOption_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cboOption_0
        '
        Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
        Me._cboOption_0.Location = New System.Drawing.Point(188, 16)
        Me._cboOption_0.Name = "_cboOption_0"
        Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_0.Size = New System.Drawing.Size(105, 21)
        Me._cboOption_0.TabIndex = 10
        Me._cboOption_0.TabStop = False
        Me._cboOption_0.Tag = "PDE_Method"
        '
        '_lblOption_1
        '
        Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
        Me._lblOption_1.Location = New System.Drawing.Point(324, 18)
        Me._lblOption_1.Name = "_lblOption_1"
        Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_1.Size = New System.Drawing.Size(122, 17)
        Me._lblOption_1.TabIndex = 13
        Me._lblOption_1.Text = "Number Of Nodes"
        '
        '_lblOption_0
        '
        Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
        Me._lblOption_0.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_0.Name = "_lblOption_0"
        Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_0.Size = New System.Drawing.Size(193, 17)
        Me._lblOption_0.TabIndex = 12
        Me._lblOption_0.Text = "Discretization Method To Be Used"
        '
        '_stbOption_TabPage1
        '
        Me._stbOption_TabPage1.Controls.Add(Me._fraTab_1)
        Me._stbOption_TabPage1.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage1.Name = "_stbOption_TabPage1"
        Me._stbOption_TabPage1.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage1.TabIndex = 1
        Me._stbOption_TabPage1.Text = "Material/Momentum Balance"
        '
        '_fraTab_1
        '
        Me._fraTab_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_1.Controls.Add(Me._cboOption_2)
        Me._fraTab_1.Controls.Add(Me._lblOption_2)
        Me._fraTab_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_1, CType(1, Short))
        Me._fraTab_1.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_1.Name = "_fraTab_1"
        Me._fraTab_1.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_1.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_1.TabIndex = 14
        Me._fraTab_1.TabStop = False
        '
        '_cboOption_2
        '
        Me._cboOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_2, CType(2, Short))
        Me._cboOption_2.Location = New System.Drawing.Point(156, 16)
        Me._cboOption_2.Name = "_cboOption_2"
        Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_2.Size = New System.Drawing.Size(345, 21)
        Me._cboOption_2.TabIndex = 15
        Me._cboOption_2.TabStop = False
        Me._cboOption_2.Tag = "Material_Balance_Assumption"
        '
        '_lblOption_2
        '
        Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
        Me._lblOption_2.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_2.Name = "_lblOption_2"
        Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_2.Size = New System.Drawing.Size(166, 17)
        Me._lblOption_2.TabIndex = 16
        Me._lblOption_2.Text = "Material Balance Assumption"
        '
        '_stbOption_TabPage2
        '
        Me._stbOption_TabPage2.Controls.Add(Me._fraTab_2)
        Me._stbOption_TabPage2.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage2.Name = "_stbOption_TabPage2"
        Me._stbOption_TabPage2.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage2.TabIndex = 2
        Me._stbOption_TabPage2.Text = "Kinetic Model"
        '
        '_fraTab_2
        '
        Me._fraTab_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_2.Controls.Add(Me._cboOption_3)
        Me._fraTab_2.Controls.Add(Me._cboOption_4)
        Me._fraTab_2.Controls.Add(Me._cboOption_6)
        Me._fraTab_2.Controls.Add(Me._cboOption_5)
        Me._fraTab_2.Controls.Add(Me._lblOption_3)
        Me._fraTab_2.Controls.Add(Me._lblOption_4)
        Me._fraTab_2.Controls.Add(Me._lblOption_6)
        Me._fraTab_2.Controls.Add(Me._lblOption_5)
        Me._fraTab_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_2, CType(2, Short))
        Me._fraTab_2.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_2.Name = "_fraTab_2"
        Me._fraTab_2.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_2.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_2.TabIndex = 17
        Me._fraTab_2.TabStop = False
        '
        '_cboOption_3
        '
        Me._cboOption_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_3, CType(3, Short))
        Me._cboOption_3.Location = New System.Drawing.Point(188, 16)
        Me._cboOption_3.Name = "_cboOption_3"
        Me._cboOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_3.Size = New System.Drawing.Size(129, 21)
        Me._cboOption_3.TabIndex = 21
        Me._cboOption_3.TabStop = False
        Me._cboOption_3.Tag = "Film_Model"
        '
        '_cboOption_4
        '
        Me._cboOption_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_4, CType(4, Short))
        Me._cboOption_4.Location = New System.Drawing.Point(188, 40)
        Me._cboOption_4.Name = "_cboOption_4"
        Me._cboOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_4.Size = New System.Drawing.Size(313, 21)
        Me._cboOption_4.TabIndex = 20
        Me._cboOption_4.TabStop = False
        Me._cboOption_4.Tag = "Kinetic_Model"
        '
        '_cboOption_6
        '
        Me._cboOption_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_6, CType(6, Short))
        Me._cboOption_6.Location = New System.Drawing.Point(188, 88)
        Me._cboOption_6.Name = "_cboOption_6"
        Me._cboOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_6.Size = New System.Drawing.Size(209, 21)
        Me._cboOption_6.TabIndex = 19
        Me._cboOption_6.TabStop = False
        Me._cboOption_6.Tag = "MTC_Type"
        '
        '_cboOption_5
        '
        Me._cboOption_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_5, CType(5, Short))
        Me._cboOption_5.Location = New System.Drawing.Point(188, 64)
        Me._cboOption_5.Name = "_cboOption_5"
        Me._cboOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_5.Size = New System.Drawing.Size(137, 21)
        Me._cboOption_5.TabIndex = 18
        Me._cboOption_5.TabStop = False
        Me._cboOption_5.Tag = "Lumped_Form"
        '
        '_lblOption_3
        '
        Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
        Me._lblOption_3.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_3.Name = "_lblOption_3"
        Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_3.Size = New System.Drawing.Size(224, 17)
        Me._lblOption_3.TabIndex = 25
        Me._lblOption_3.Text = "Film Model Assumption"
        '
        '_lblOption_4
        '
        Me._lblOption_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_4, CType(4, Short))
        Me._lblOption_4.Location = New System.Drawing.Point(12, 42)
        Me._lblOption_4.Name = "_lblOption_4"
        Me._lblOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_4.Size = New System.Drawing.Size(224, 17)
        Me._lblOption_4.TabIndex = 24
        Me._lblOption_4.Text = "Kinetic Model Assumption"
        '
        '_lblOption_6
        '
        Me._lblOption_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_6, CType(6, Short))
        Me._lblOption_6.Location = New System.Drawing.Point(12, 90)
        Me._lblOption_6.Name = "_lblOption_6"
        Me._lblOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_6.Size = New System.Drawing.Size(224, 17)
        Me._lblOption_6.TabIndex = 23
        Me._lblOption_6.Text = "Form Of Mass Transfer Coefficient"
        '
        '_lblOption_5
        '
        Me._lblOption_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_5, CType(5, Short))
        Me._lblOption_5.Location = New System.Drawing.Point(12, 66)
        Me._lblOption_5.Name = "_lblOption_5"
        Me._lblOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_5.Size = New System.Drawing.Size(205, 17)
        Me._lblOption_5.TabIndex = 22
        Me._lblOption_5.Text = "Form Of Lumped Resistance Model"
        '
        '_stbOption_TabPage3
        '
        Me._stbOption_TabPage3.Controls.Add(Me._fraTab_3)
        Me._stbOption_TabPage3.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage3.Name = "_stbOption_TabPage3"
        Me._stbOption_TabPage3.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage3.TabIndex = 3
        Me._stbOption_TabPage3.Text = "Isotherm"
        '
        '_fraTab_3
        '
        Me._fraTab_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_3.Controls.Add(Me._cboOption_7)
        Me._fraTab_3.Controls.Add(Me._lblOption_7)
        Me._fraTab_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_3, CType(3, Short))
        Me._fraTab_3.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_3.Name = "_fraTab_3"
        Me._fraTab_3.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_3.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_3.TabIndex = 26
        Me._fraTab_3.TabStop = False
        '
        '_cboOption_7
        '
        Me._cboOption_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_7, CType(7, Short))
        Me._cboOption_7.Location = New System.Drawing.Point(164, 16)
        Me._cboOption_7.Name = "_cboOption_7"
        Me._cboOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_7.Size = New System.Drawing.Size(337, 21)
        Me._cboOption_7.TabIndex = 27
        Me._cboOption_7.TabStop = False
        Me._cboOption_7.Tag = "Isotherm_Form"
        '
        '_lblOption_7
        '
        Me._lblOption_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_7, CType(7, Short))
        Me._lblOption_7.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_7.Name = "_lblOption_7"
        Me._lblOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_7.Size = New System.Drawing.Size(185, 17)
        Me._lblOption_7.TabIndex = 28
        Me._lblOption_7.Text = "Isotherm Assumed For Layer"
        '
        '_stbOption_TabPage4
        '
        Me._stbOption_TabPage4.Controls.Add(Me._fraTab_4)
        Me._stbOption_TabPage4.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage4.Name = "_stbOption_TabPage4"
        Me._stbOption_TabPage4.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage4.TabIndex = 4
        Me._stbOption_TabPage4.Text = "Procedures"
        '
        '_fraTab_4
        '
        Me._fraTab_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_4.Controls.Add(Me.lstProc)
        Me._fraTab_4.Controls.Add(Me.lblProc)
        Me._fraTab_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_4, CType(4, Short))
        Me._fraTab_4.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_4.Name = "_fraTab_4"
        Me._fraTab_4.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_4.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_4.TabIndex = 29
        Me._fraTab_4.TabStop = False
        '
        'lstProc
        '
        Me.lstProc.BackColor = System.Drawing.SystemColors.Window
        Me.lstProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstProc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstProc.Location = New System.Drawing.Point(248, 20)
        Me.lstProc.Name = "lstProc"
        Me.lstProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstProc.Size = New System.Drawing.Size(257, 160)
        Me.lstProc.TabIndex = 30
        '
        'lblProc
        '
        Me.lblProc.BackColor = System.Drawing.SystemColors.Control
        Me.lblProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProc.Location = New System.Drawing.Point(8, 20)
        Me.lblProc.Name = "lblProc"
        Me.lblProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProc.Size = New System.Drawing.Size(268, 17)
        Me.lblProc.TabIndex = 31
        Me.lblProc.Text = "Procedures Where User FORTRAN Is Required:"
        '
        'IonX_Layer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "IonX_Layer"
        Me.Size = New System.Drawing.Size(653, 255)
        Me.fraMain.ResumeLayout(False)
        Me.stbOption.ResumeLayout(False)
        Me._stbOption_TabPage0.ResumeLayout(False)
        Me._fraTab_0.ResumeLayout(False)
        Me._fraTab_0.PerformLayout()
        Me._stbOption_TabPage1.ResumeLayout(False)
        Me._fraTab_1.ResumeLayout(False)
        Me._stbOption_TabPage2.ResumeLayout(False)
        Me._fraTab_2.ResumeLayout(False)
        Me._stbOption_TabPage3.ResumeLayout(False)
        Me._fraTab_3.ResumeLayout(False)
        Me._stbOption_TabPage4.ResumeLayout(False)
        Me._fraTab_4.ResumeLayout(False)
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
