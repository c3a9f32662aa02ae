<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Liq_Layer
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Friend WithEvents _cboOption_4 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_3 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_5 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblOption_4 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_3 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_5 As System.Windows.Forms.Label
	Friend WithEvents _fraTab_1 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents _cboOption_6 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_7 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_8 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblOption_6 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_7 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_8 As System.Windows.Forms.Label
	Friend WithEvents _fraTab_2 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents _cboOption_9 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblOption_9 As System.Windows.Forms.Label
	Friend WithEvents _fraTab_3 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents _cboOption_11 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_14 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_13 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_10 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_15 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_12 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblOption_11 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_14 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_13 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_10 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_15 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_12 As System.Windows.Forms.Label
	Friend WithEvents _fraTab_4 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents lstProc As System.Windows.Forms.ListBox
	Friend WithEvents lblProc As System.Windows.Forms.Label
	Friend WithEvents _fraTab_5 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage5 As System.Windows.Forms.TabPage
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdButtons_7 = New System.Windows.Forms.Button()
        Me._cmdButtons_6 = New System.Windows.Forms.Button()
        Me._cmdButtons_5 = New System.Windows.Forms.Button()
        Me._cmdButtons_4 = New System.Windows.Forms.Button()
        Me._cmdButtons_3 = New System.Windows.Forms.Button()
        Me._cmdButtons_2 = New System.Windows.Forms.Button()
        Me._cmdButtons_1 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.stbOption = New System.Windows.Forms.TabControl()
        Me._stbOption_TabPage0 = New System.Windows.Forms.TabPage()
        Me._fraTab_0 = New System.Windows.Forms.GroupBox()
        Me._txtOption_1 = New System.Windows.Forms.TextBox()
        Me._cboOption_0 = New System.Windows.Forms.ComboBox()
        Me._lblOption_1 = New System.Windows.Forms.Label()
        Me._lblOption_0 = New System.Windows.Forms.Label()
        Me._stbOption_TabPage1 = New System.Windows.Forms.TabPage()
        Me._fraTab_1 = New System.Windows.Forms.GroupBox()
        Me._cboOption_4 = New System.Windows.Forms.ComboBox()
        Me._cboOption_2 = New System.Windows.Forms.ComboBox()
        Me._cboOption_3 = New System.Windows.Forms.ComboBox()
        Me._cboOption_5 = New System.Windows.Forms.ComboBox()
        Me._lblOption_4 = New System.Windows.Forms.Label()
        Me._lblOption_2 = New System.Windows.Forms.Label()
        Me._lblOption_3 = New System.Windows.Forms.Label()
        Me._lblOption_5 = New System.Windows.Forms.Label()
        Me._stbOption_TabPage2 = New System.Windows.Forms.TabPage()
        Me._fraTab_2 = New System.Windows.Forms.GroupBox()
        Me._cboOption_6 = New System.Windows.Forms.ComboBox()
        Me._cboOption_7 = New System.Windows.Forms.ComboBox()
        Me._cboOption_8 = New System.Windows.Forms.ComboBox()
        Me._lblOption_6 = New System.Windows.Forms.Label()
        Me._lblOption_7 = New System.Windows.Forms.Label()
        Me._lblOption_8 = New System.Windows.Forms.Label()
        Me._stbOption_TabPage3 = New System.Windows.Forms.TabPage()
        Me._fraTab_3 = New System.Windows.Forms.GroupBox()
        Me._cboOption_9 = New System.Windows.Forms.ComboBox()
        Me._lblOption_9 = New System.Windows.Forms.Label()
        Me._stbOption_TabPage4 = New System.Windows.Forms.TabPage()
        Me._fraTab_4 = New System.Windows.Forms.GroupBox()
        Me._cboOption_11 = New System.Windows.Forms.ComboBox()
        Me._cboOption_14 = New System.Windows.Forms.ComboBox()
        Me._cboOption_13 = New System.Windows.Forms.ComboBox()
        Me._cboOption_10 = New System.Windows.Forms.ComboBox()
        Me._cboOption_15 = New System.Windows.Forms.ComboBox()
        Me._cboOption_12 = New System.Windows.Forms.ComboBox()
        Me._lblOption_11 = New System.Windows.Forms.Label()
        Me._lblOption_14 = New System.Windows.Forms.Label()
        Me._lblOption_13 = New System.Windows.Forms.Label()
        Me._lblOption_10 = New System.Windows.Forms.Label()
        Me._lblOption_15 = New System.Windows.Forms.Label()
        Me._lblOption_12 = New System.Windows.Forms.Label()
        Me._stbOption_TabPage5 = New System.Windows.Forms.TabPage()
        Me._fraTab_5 = New System.Windows.Forms.GroupBox()
        Me.lstProc = New System.Windows.Forms.ListBox()
        Me.lblProc = New System.Windows.Forms.Label()
        Me.cdgMainOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdgMainSave = New System.Windows.Forms.SaveFileDialog()
        Me.cdgMainFont = New System.Windows.Forms.FontDialog()
        Me.cdgMainColor = New System.Windows.Forms.ColorDialog()
        Me.cdgMainPrint = New System.Windows.Forms.PrintDialog()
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
        Me._stbOption_TabPage5.SuspendLayout()
        Me._fraTab_5.SuspendLayout()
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
        Me._cmdButtons_7.Location = New System.Drawing.Point(536, 216)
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
        Me._cmdButtons_6.Location = New System.Drawing.Point(536, 184)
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
        Me._cmdButtons_5.Location = New System.Drawing.Point(536, 152)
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
        Me._cmdButtons_4.Location = New System.Drawing.Point(536, 120)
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
        Me._cmdButtons_3.Location = New System.Drawing.Point(536, 88)
        Me._cmdButtons_3.Name = "_cmdButtons_3"
        Me._cmdButtons_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_3.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_3.TabIndex = 4
        Me._cmdButtons_3.Text = "Initialize"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_3, "Copy the 1st node's presets/initials to the others")
        Me._cmdButtons_3.UseVisualStyleBackColor = False
        '
        '_cmdButtons_2
        '
        Me._cmdButtons_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_2, CType(2, Short))
        Me._cmdButtons_2.Location = New System.Drawing.Point(536, 56)
        Me._cmdButtons_2.Name = "_cmdButtons_2"
        Me._cmdButtons_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdButtons_2.Size = New System.Drawing.Size(97, 25)
        Me._cmdButtons_2.TabIndex = 3
        Me._cmdButtons_2.Text = "Initials"
        Me.ToolTip1.SetToolTip(Me._cmdButtons_2, "Modify the 1st node's presets/initials")
        Me._cmdButtons_2.UseVisualStyleBackColor = False
        '
        '_cmdButtons_1
        '
        Me._cmdButtons_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdButtons_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdButtons_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdButtons.SetIndex(Me._cmdButtons_1, CType(1, Short))
        Me._cmdButtons_1.Location = New System.Drawing.Point(536, 24)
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
        Me.stbOption.Controls.Add(Me._stbOption_TabPage5)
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
        Me._cboOption_0.Location = New System.Drawing.Point(196, 16)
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
        Me._lblOption_1.Size = New System.Drawing.Size(146, 17)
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
        Me._lblOption_0.Size = New System.Drawing.Size(196, 17)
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
        Me._fraTab_1.Controls.Add(Me._cboOption_4)
        Me._fraTab_1.Controls.Add(Me._cboOption_2)
        Me._fraTab_1.Controls.Add(Me._cboOption_3)
        Me._fraTab_1.Controls.Add(Me._cboOption_5)
        Me._fraTab_1.Controls.Add(Me._lblOption_4)
        Me._fraTab_1.Controls.Add(Me._lblOption_2)
        Me._fraTab_1.Controls.Add(Me._lblOption_3)
        Me._fraTab_1.Controls.Add(Me._lblOption_5)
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
        '_cboOption_4
        '
        Me._cboOption_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_4, CType(4, Short))
        Me._cboOption_4.Location = New System.Drawing.Point(196, 64)
        Me._cboOption_4.Name = "_cboOption_4"
        Me._cboOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_4.Size = New System.Drawing.Size(121, 21)
        Me._cboOption_4.TabIndex = 18
        Me._cboOption_4.TabStop = False
        Me._cboOption_4.Tag = "Velocity_Assumption"
        '
        '_cboOption_2
        '
        Me._cboOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_2, CType(2, Short))
        Me._cboOption_2.Location = New System.Drawing.Point(196, 16)
        Me._cboOption_2.Name = "_cboOption_2"
        Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_2.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_2.TabIndex = 17
        Me._cboOption_2.TabStop = False
        Me._cboOption_2.Tag = "Material_Balance_Assumption"
        '
        '_cboOption_3
        '
        Me._cboOption_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_3, CType(3, Short))
        Me._cboOption_3.Location = New System.Drawing.Point(196, 40)
        Me._cboOption_3.Name = "_cboOption_3"
        Me._cboOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_3.Size = New System.Drawing.Size(169, 21)
        Me._cboOption_3.TabIndex = 16
        Me._cboOption_3.TabStop = False
        Me._cboOption_3.Tag = "Pressure_Assumption"
        '
        '_cboOption_5
        '
        Me._cboOption_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_5, CType(5, Short))
        Me._cboOption_5.Location = New System.Drawing.Point(196, 88)
        Me._cboOption_5.Name = "_cboOption_5"
        Me._cboOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_5.Size = New System.Drawing.Size(153, 21)
        Me._cboOption_5.TabIndex = 15
        Me._cboOption_5.TabStop = False
        Me._cboOption_5.Tag = "OMatBalType"
        Me._cboOption_5.Visible = False
        '
        '_lblOption_4
        '
        Me._lblOption_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_4, CType(4, Short))
        Me._lblOption_4.Location = New System.Drawing.Point(12, 66)
        Me._lblOption_4.Name = "_lblOption_4"
        Me._lblOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_4.Size = New System.Drawing.Size(177, 17)
        Me._lblOption_4.TabIndex = 22
        Me._lblOption_4.Text = "Velocity Assumption"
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
        Me._lblOption_2.Size = New System.Drawing.Size(178, 17)
        Me._lblOption_2.TabIndex = 21
        Me._lblOption_2.Text = "Material Balance Assumption"
        '
        '_lblOption_3
        '
        Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
        Me._lblOption_3.Location = New System.Drawing.Point(12, 42)
        Me._lblOption_3.Name = "_lblOption_3"
        Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_3.Size = New System.Drawing.Size(178, 17)
        Me._lblOption_3.TabIndex = 20
        Me._lblOption_3.Text = "Pressure Drop Assumption"
        '
        '_lblOption_5
        '
        Me._lblOption_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_5, CType(5, Short))
        Me._lblOption_5.Location = New System.Drawing.Point(12, 90)
        Me._lblOption_5.Name = "_lblOption_5"
        Me._lblOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_5.Size = New System.Drawing.Size(205, 17)
        Me._lblOption_5.TabIndex = 19
        Me._lblOption_5.Text = "Overall Material Balance Assumption"
        Me._lblOption_5.Visible = False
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
        Me._fraTab_2.Controls.Add(Me._cboOption_6)
        Me._fraTab_2.Controls.Add(Me._cboOption_7)
        Me._fraTab_2.Controls.Add(Me._cboOption_8)
        Me._fraTab_2.Controls.Add(Me._lblOption_6)
        Me._fraTab_2.Controls.Add(Me._lblOption_7)
        Me._fraTab_2.Controls.Add(Me._lblOption_8)
        Me._fraTab_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_2, CType(2, Short))
        Me._fraTab_2.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_2.Name = "_fraTab_2"
        Me._fraTab_2.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_2.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_2.TabIndex = 23
        Me._fraTab_2.TabStop = False
        '
        '_cboOption_6
        '
        Me._cboOption_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_6, CType(6, Short))
        Me._cboOption_6.Location = New System.Drawing.Point(188, 16)
        Me._cboOption_6.Name = "_cboOption_6"
        Me._cboOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_6.Size = New System.Drawing.Size(73, 21)
        Me._cboOption_6.TabIndex = 26
        Me._cboOption_6.TabStop = False
        Me._cboOption_6.Tag = "Film_Model"
        '
        '_cboOption_7
        '
        Me._cboOption_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_7, CType(7, Short))
        Me._cboOption_7.Location = New System.Drawing.Point(188, 40)
        Me._cboOption_7.Name = "_cboOption_7"
        Me._cboOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_7.Size = New System.Drawing.Size(313, 21)
        Me._cboOption_7.TabIndex = 25
        Me._cboOption_7.TabStop = False
        Me._cboOption_7.Tag = "Kinetic_Model"
        '
        '_cboOption_8
        '
        Me._cboOption_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_8, CType(8, Short))
        Me._cboOption_8.Location = New System.Drawing.Point(188, 64)
        Me._cboOption_8.Name = "_cboOption_8"
        Me._cboOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_8.Size = New System.Drawing.Size(169, 21)
        Me._cboOption_8.TabIndex = 24
        Me._cboOption_8.TabStop = False
        Me._cboOption_8.Tag = "MTC_Type"
        '
        '_lblOption_6
        '
        Me._lblOption_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_6, CType(6, Short))
        Me._lblOption_6.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_6.Name = "_lblOption_6"
        Me._lblOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_6.Size = New System.Drawing.Size(186, 17)
        Me._lblOption_6.TabIndex = 29
        Me._lblOption_6.Text = "Film Model Assumption"
        '
        '_lblOption_7
        '
        Me._lblOption_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_7, CType(7, Short))
        Me._lblOption_7.Location = New System.Drawing.Point(12, 42)
        Me._lblOption_7.Name = "_lblOption_7"
        Me._lblOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_7.Size = New System.Drawing.Size(203, 17)
        Me._lblOption_7.TabIndex = 28
        Me._lblOption_7.Text = "Kinetic Model Assumption"
        '
        '_lblOption_8
        '
        Me._lblOption_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_8, CType(8, Short))
        Me._lblOption_8.Location = New System.Drawing.Point(12, 66)
        Me._lblOption_8.Name = "_lblOption_8"
        Me._lblOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_8.Size = New System.Drawing.Size(203, 17)
        Me._lblOption_8.TabIndex = 27
        Me._lblOption_8.Text = "Form Of Mass Transfer Coefficient"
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
        Me._fraTab_3.Controls.Add(Me._cboOption_9)
        Me._fraTab_3.Controls.Add(Me._lblOption_9)
        Me._fraTab_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_3, CType(3, Short))
        Me._fraTab_3.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_3.Name = "_fraTab_3"
        Me._fraTab_3.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_3.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_3.TabIndex = 30
        Me._fraTab_3.TabStop = False
        '
        '_cboOption_9
        '
        Me._cboOption_9.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_9, CType(9, Short))
        Me._cboOption_9.Location = New System.Drawing.Point(164, 16)
        Me._cboOption_9.Name = "_cboOption_9"
        Me._cboOption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_9.Size = New System.Drawing.Size(337, 21)
        Me._cboOption_9.TabIndex = 31
        Me._cboOption_9.TabStop = False
        Me._cboOption_9.Tag = "Isotherm_Form"
        '
        '_lblOption_9
        '
        Me._lblOption_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_9, CType(9, Short))
        Me._lblOption_9.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_9.Name = "_lblOption_9"
        Me._lblOption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_9.Size = New System.Drawing.Size(180, 17)
        Me._lblOption_9.TabIndex = 32
        Me._lblOption_9.Text = "Isotherm Assumed For Layer"
        '
        '_stbOption_TabPage4
        '
        Me._stbOption_TabPage4.Controls.Add(Me._fraTab_4)
        Me._stbOption_TabPage4.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage4.Name = "_stbOption_TabPage4"
        Me._stbOption_TabPage4.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage4.TabIndex = 4
        Me._stbOption_TabPage4.Text = "Energy Balance"
        '
        '_fraTab_4
        '
        Me._fraTab_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_4.Controls.Add(Me._cboOption_11)
        Me._fraTab_4.Controls.Add(Me._cboOption_14)
        Me._fraTab_4.Controls.Add(Me._cboOption_13)
        Me._fraTab_4.Controls.Add(Me._cboOption_10)
        Me._fraTab_4.Controls.Add(Me._cboOption_15)
        Me._fraTab_4.Controls.Add(Me._cboOption_12)
        Me._fraTab_4.Controls.Add(Me._lblOption_11)
        Me._fraTab_4.Controls.Add(Me._lblOption_14)
        Me._fraTab_4.Controls.Add(Me._lblOption_13)
        Me._fraTab_4.Controls.Add(Me._lblOption_10)
        Me._fraTab_4.Controls.Add(Me._lblOption_15)
        Me._fraTab_4.Controls.Add(Me._lblOption_12)
        Me._fraTab_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_4, CType(4, Short))
        Me._fraTab_4.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_4.Name = "_fraTab_4"
        Me._fraTab_4.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_4.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_4.TabIndex = 33
        Me._fraTab_4.TabStop = False
        '
        '_cboOption_11
        '
        Me._cboOption_11.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_11, CType(11, Short))
        Me._cboOption_11.Location = New System.Drawing.Point(196, 40)
        Me._cboOption_11.Name = "_cboOption_11"
        Me._cboOption_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_11.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_11.TabIndex = 39
        Me._cboOption_11.TabStop = False
        Me._cboOption_11.Tag = "Heat_AdsPhase_Type"
        '
        '_cboOption_14
        '
        Me._cboOption_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_14, CType(14, Short))
        Me._cboOption_14.Location = New System.Drawing.Point(196, 112)
        Me._cboOption_14.Name = "_cboOption_14"
        Me._cboOption_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_14.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_14.TabIndex = 38
        Me._cboOption_14.TabStop = False
        Me._cboOption_14.Tag = "Kl_Type"
        '
        '_cboOption_13
        '
        Me._cboOption_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_13, CType(13, Short))
        Me._cboOption_13.Location = New System.Drawing.Point(196, 88)
        Me._cboOption_13.Name = "_cboOption_13"
        Me._cboOption_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_13.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_13.TabIndex = 37
        Me._cboOption_13.TabStop = False
        Me._cboOption_13.Tag = "HTC_Type"
        '
        '_cboOption_10
        '
        Me._cboOption_10.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_10, CType(10, Short))
        Me._cboOption_10.Location = New System.Drawing.Point(196, 16)
        Me._cboOption_10.Name = "_cboOption_10"
        Me._cboOption_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_10.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_10.TabIndex = 36
        Me._cboOption_10.TabStop = False
        Me._cboOption_10.Tag = "Energy_Balance_Type"
        '
        '_cboOption_15
        '
        Me._cboOption_15.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_15, CType(15, Short))
        Me._cboOption_15.Location = New System.Drawing.Point(196, 136)
        Me._cboOption_15.Name = "_cboOption_15"
        Me._cboOption_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_15.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_15.TabIndex = 35
        Me._cboOption_15.TabStop = False
        Me._cboOption_15.Tag = "Wall_EB_Type"
        '
        '_cboOption_12
        '
        Me._cboOption_12.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_12, CType(12, Short))
        Me._cboOption_12.Location = New System.Drawing.Point(196, 64)
        Me._cboOption_12.Name = "_cboOption_12"
        Me._cboOption_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_12.Size = New System.Drawing.Size(305, 21)
        Me._cboOption_12.TabIndex = 34
        Me._cboOption_12.TabStop = False
        Me._cboOption_12.Tag = "Delta_Heat_Type"
        '
        '_lblOption_11
        '
        Me._lblOption_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_11, CType(11, Short))
        Me._lblOption_11.Location = New System.Drawing.Point(12, 42)
        Me._lblOption_11.Name = "_lblOption_11"
        Me._lblOption_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_11.Size = New System.Drawing.Size(210, 17)
        Me._lblOption_11.TabIndex = 45
        Me._lblOption_11.Text = "Consider Heat Of Adsorbed Phase"
        '
        '_lblOption_14
        '
        Me._lblOption_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_14, CType(14, Short))
        Me._lblOption_14.Location = New System.Drawing.Point(12, 114)
        Me._lblOption_14.Name = "_lblOption_14"
        Me._lblOption_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_14.Size = New System.Drawing.Size(210, 17)
        Me._lblOption_14.TabIndex = 44
        Me._lblOption_14.Text = "Form Of Fluid Thermal Conductivity"
        '
        '_lblOption_13
        '
        Me._lblOption_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_13, CType(13, Short))
        Me._lblOption_13.Location = New System.Drawing.Point(12, 90)
        Me._lblOption_13.Name = "_lblOption_13"
        Me._lblOption_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_13.Size = New System.Drawing.Size(210, 17)
        Me._lblOption_13.TabIndex = 43
        Me._lblOption_13.Text = "Form Of Heat Transfer Coefficient"
        '
        '_lblOption_10
        '
        Me._lblOption_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_10, CType(10, Short))
        Me._lblOption_10.Location = New System.Drawing.Point(12, 18)
        Me._lblOption_10.Name = "_lblOption_10"
        Me._lblOption_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_10.Size = New System.Drawing.Size(210, 17)
        Me._lblOption_10.TabIndex = 42
        Me._lblOption_10.Text = "Energy Balance Assumption"
        '
        '_lblOption_15
        '
        Me._lblOption_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_15, CType(15, Short))
        Me._lblOption_15.Location = New System.Drawing.Point(12, 138)
        Me._lblOption_15.Name = "_lblOption_15"
        Me._lblOption_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_15.Size = New System.Drawing.Size(210, 17)
        Me._lblOption_15.TabIndex = 41
        Me._lblOption_15.Text = "Heat Transfer To Environment"
        '
        '_lblOption_12
        '
        Me._lblOption_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_12, CType(12, Short))
        Me._lblOption_12.Location = New System.Drawing.Point(12, 66)
        Me._lblOption_12.Name = "_lblOption_12"
        Me._lblOption_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_12.Size = New System.Drawing.Size(189, 17)
        Me._lblOption_12.TabIndex = 40
        Me._lblOption_12.Text = "Heat Of Adsorption Assumption"
        '
        '_stbOption_TabPage5
        '
        Me._stbOption_TabPage5.Controls.Add(Me._fraTab_5)
        Me._stbOption_TabPage5.Location = New System.Drawing.Point(4, 25)
        Me._stbOption_TabPage5.Name = "_stbOption_TabPage5"
        Me._stbOption_TabPage5.Size = New System.Drawing.Size(513, 196)
        Me._stbOption_TabPage5.TabIndex = 5
        Me._stbOption_TabPage5.Text = "Procedures"
        '
        '_fraTab_5
        '
        Me._fraTab_5.BackColor = System.Drawing.SystemColors.Control
        Me._fraTab_5.Controls.Add(Me.lstProc)
        Me._fraTab_5.Controls.Add(Me.lblProc)
        Me._fraTab_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTab.SetIndex(Me._fraTab_5, CType(5, Short))
        Me._fraTab_5.Location = New System.Drawing.Point(4, 0)
        Me._fraTab_5.Name = "_fraTab_5"
        Me._fraTab_5.Padding = New System.Windows.Forms.Padding(0)
        Me._fraTab_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTab_5.Size = New System.Drawing.Size(513, 197)
        Me._fraTab_5.TabIndex = 46
        Me._fraTab_5.TabStop = False
        '
        'lstProc
        '
        Me.lstProc.BackColor = System.Drawing.SystemColors.Window
        Me.lstProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstProc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstProc.Location = New System.Drawing.Point(244, 16)
        Me.lstProc.Name = "lstProc"
        Me.lstProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstProc.Size = New System.Drawing.Size(257, 160)
        Me.lstProc.TabIndex = 47
        '
        'lblProc
        '
        Me.lblProc.BackColor = System.Drawing.SystemColors.Control
        Me.lblProc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProc.Location = New System.Drawing.Point(8, 16)
        Me.lblProc.Name = "lblProc"
        Me.lblProc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProc.Size = New System.Drawing.Size(268, 17)
        Me.lblProc.TabIndex = 48
        Me.lblProc.Text = "Procedures Where User FORTRAN Is Required:"
        '
        'Liq_Layer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "Liq_Layer"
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
        Me._stbOption_TabPage5.ResumeLayout(False)
        Me._fraTab_5.ResumeLayout(False)
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
