Partial Class Gas_Layer
	Inherits UserControlBase

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gas_Layer))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
		Me._fraOption_0 = New System.Windows.Forms.GroupBox
		Me._cboOption_0 = New System.Windows.Forms.ComboBox
		Me._txtOption_1 = New System.Windows.Forms.TextBox
		Me._cboOption_28 = New System.Windows.Forms.ComboBox
		Me._txtOption_29 = New System.Windows.Forms.TextBox
		Me._lblOption_0 = New System.Windows.Forms.Label
		Me._lblOption_1 = New System.Windows.Forms.Label
		Me._lblOption_28 = New System.Windows.Forms.Label
		Me._lblOption_29 = New System.Windows.Forms.Label
		Me._stbOption_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraTab_1 = New System.Windows.Forms.GroupBox
		Me._cboOption_4 = New System.Windows.Forms.ComboBox
		Me._cboOption_3 = New System.Windows.Forms.ComboBox
		Me._cboOption_30 = New System.Windows.Forms.ComboBox
		Me._lblOption_4 = New System.Windows.Forms.Label
		Me._lblOption_3 = New System.Windows.Forms.Label
		Me._lblOption_30 = New System.Windows.Forms.Label
		Me._stbOption_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraTab_2 = New System.Windows.Forms.GroupBox
		Me._fraOption_2 = New System.Windows.Forms.GroupBox
		Me._cboOption_10 = New System.Windows.Forms.ComboBox
		Me._cboOption_9 = New System.Windows.Forms.ComboBox
		Me._cboOption_8 = New System.Windows.Forms.ComboBox
		Me._lblOption_10 = New System.Windows.Forms.Label
		Me._lblOption_9 = New System.Windows.Forms.Label
		Me._lblOption_8 = New System.Windows.Forms.Label
		Me._fraOption_1 = New System.Windows.Forms.GroupBox
		Me._cboOption_7 = New System.Windows.Forms.ComboBox
		Me._cboOption_6 = New System.Windows.Forms.ComboBox
		Me._cboOption_31 = New System.Windows.Forms.ComboBox
		Me._lblOption_7 = New System.Windows.Forms.Label
		Me._lblOption_6 = New System.Windows.Forms.Label
		Me._lblOption_31 = New System.Windows.Forms.Label
		Me._cboOption_5 = New System.Windows.Forms.ComboBox
		Me._fraOption_3 = New System.Windows.Forms.GroupBox
		Me._cboOption_33 = New System.Windows.Forms.ComboBox
		Me._txtOption_32 = New System.Windows.Forms.TextBox
		Me._lblOption_32 = New System.Windows.Forms.Label
		Me._lblOption_33 = New System.Windows.Forms.Label
		Me._lblOption_5 = New System.Windows.Forms.Label
		Me._stbOption_TabPage3 = New System.Windows.Forms.TabPage
		Me._fraTab_3 = New System.Windows.Forms.GroupBox
		Me._cboOption_12 = New System.Windows.Forms.ComboBox
		Me._cboOption_11 = New System.Windows.Forms.ComboBox
		Me.cmdIsoData = New System.Windows.Forms.Button
		Me._cboOption_34 = New System.Windows.Forms.ComboBox
		Me._cboOption_35 = New System.Windows.Forms.ComboBox
		Me._lblOption_12 = New System.Windows.Forms.Label
		Me._lblOption_11 = New System.Windows.Forms.Label
		Me._lblOption_34 = New System.Windows.Forms.Label
		Me._lblOption_35 = New System.Windows.Forms.Label
		Me._stbOption_TabPage4 = New System.Windows.Forms.TabPage
		Me._fraTab_4 = New System.Windows.Forms.GroupBox
		Me._cboOption_36 = New System.Windows.Forms.ComboBox
		Me._lblOption_36 = New System.Windows.Forms.Label
		Me._cboOption_14 = New System.Windows.Forms.ComboBox
		Me._cboOption_17 = New System.Windows.Forms.ComboBox
		Me._cboOption_16 = New System.Windows.Forms.ComboBox
		Me._cboOption_15 = New System.Windows.Forms.ComboBox
		Me._cboOption_13 = New System.Windows.Forms.ComboBox
		Me._cboOption_18 = New System.Windows.Forms.ComboBox
		Me._cboOption_19 = New System.Windows.Forms.ComboBox
		Me._lblOption_14 = New System.Windows.Forms.Label
		Me._lblOption_17 = New System.Windows.Forms.Label
		Me._lblOption_16 = New System.Windows.Forms.Label
		Me._lblOption_15 = New System.Windows.Forms.Label
		Me._lblOption_13 = New System.Windows.Forms.Label
		Me._lblOption_18 = New System.Windows.Forms.Label
		Me._lblOption_19 = New System.Windows.Forms.Label
		Me._stbOption_TabPage5 = New System.Windows.Forms.TabPage
		Me._fraTab_5 = New System.Windows.Forms.GroupBox
		Me._cboOption_20 = New System.Windows.Forms.ComboBox
		Me._cboOption_23 = New System.Windows.Forms.ComboBox
		Me._cboOption_24 = New System.Windows.Forms.ComboBox
		Me._txtOption_25 = New System.Windows.Forms.TextBox
		Me._cboOption_21 = New System.Windows.Forms.ComboBox
		Me._cboOption_37 = New System.Windows.Forms.ComboBox
		Me._txtOption_22 = New System.Windows.Forms.TextBox
		Me._cboOption_26 = New System.Windows.Forms.ComboBox
		Me._cboOption_27 = New System.Windows.Forms.ComboBox
		Me._lblOption_20 = New System.Windows.Forms.Label
		Me._lblOption_23 = New System.Windows.Forms.Label
		Me._lblOption_24 = New System.Windows.Forms.Label
		Me._lblOption_25 = New System.Windows.Forms.Label
		Me._lblOption_21 = New System.Windows.Forms.Label
		Me._lblOption_37 = New System.Windows.Forms.Label
		Me._lblOption_22 = New System.Windows.Forms.Label
		Me._lblOption_27 = New System.Windows.Forms.Label
		Me._lblOption_26 = New System.Windows.Forms.Label
		Me._stbOption_TabPage6 = New System.Windows.Forms.TabPage
		Me._fraTab_6 = New System.Windows.Forms.GroupBox
		Me.lstProc = New System.Windows.Forms.ListBox
		Me.lblProc = New System.Windows.Forms.Label
		Me.cdgMainOpen = New System.Windows.Forms.OpenFileDialog
		Me.cdgMainSave = New System.Windows.Forms.SaveFileDialog
		Me.cdgMainFont = New System.Windows.Forms.FontDialog
		Me.cdgMainColor = New System.Windows.Forms.ColorDialog
		Me.cdgMainPrint = New System.Windows.Forms.PrintDialog
		Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmdButtons = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.fraOption = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.fraTab = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.fraMain.SuspendLayout()
		Me.stbOption.SuspendLayout()
		Me._stbOption_TabPage0.SuspendLayout()
		Me._fraTab_0.SuspendLayout()
		Me._fraOption_0.SuspendLayout()
		Me._stbOption_TabPage1.SuspendLayout()
		Me._fraTab_1.SuspendLayout()
		Me._stbOption_TabPage2.SuspendLayout()
		Me._fraTab_2.SuspendLayout()
		Me._fraOption_2.SuspendLayout()
		Me._fraOption_1.SuspendLayout()
		Me._fraOption_3.SuspendLayout()
		Me._stbOption_TabPage3.SuspendLayout()
		Me._fraTab_3.SuspendLayout()
		Me._stbOption_TabPage4.SuspendLayout()
		Me._fraTab_4.SuspendLayout()
		Me._stbOption_TabPage5.SuspendLayout()
		Me._fraTab_5.SuspendLayout()
		Me._stbOption_TabPage6.SuspendLayout()
		Me._fraTab_6.SuspendLayout()
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdButtons, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraOption, System.ComponentModel.ISupportInitialize).BeginInit()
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
		Me._cmdButtons_7.Location = New System.Drawing.Point(576, 208)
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
		Me._cmdButtons_6.Location = New System.Drawing.Point(576, 176)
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
		Me._cmdButtons_5.Location = New System.Drawing.Point(576, 144)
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
		Me._cmdButtons_4.Location = New System.Drawing.Point(576, 112)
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
		Me._cmdButtons_3.Location = New System.Drawing.Point(576, 80)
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
		Me._cmdButtons_2.Location = New System.Drawing.Point(576, 48)
		Me._cmdButtons_2.Name = "_cmdButtons_2"
		Me._cmdButtons_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdButtons_2.Size = New System.Drawing.Size(97, 25)
		Me._cmdButtons_2.TabIndex = 3
		Me._cmdButtons_2.Text = "Presets/Initials"
		Me.ToolTip1.SetToolTip(Me._cmdButtons_2, "Modify the 1st node's presets/initials")
		Me._cmdButtons_2.UseVisualStyleBackColor = False
		'
		'_cmdButtons_1
		'
		Me._cmdButtons_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdButtons_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdButtons_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdButtons.SetIndex(Me._cmdButtons_1, CType(1, Short))
		Me._cmdButtons_1.Location = New System.Drawing.Point(576, 16)
		Me._cmdButtons_1.Name = "_cmdButtons_1"
		Me._cmdButtons_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdButtons_1.Size = New System.Drawing.Size(97, 25)
		Me._cmdButtons_1.TabIndex = 2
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
		Me.fraMain.Size = New System.Drawing.Size(689, 381)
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
		Me.stbOption.Controls.Add(Me._stbOption_TabPage6)
		Me.stbOption.ItemSize = New System.Drawing.Size(42, 21)
		Me.stbOption.Location = New System.Drawing.Point(3, 16)
		Me.stbOption.Name = "stbOption"
		Me.stbOption.SelectedIndex = 0
		Me.stbOption.Size = New System.Drawing.Size(553, 357)
		Me.stbOption.TabIndex = 1
		'
		'_stbOption_TabPage0
		'
		Me._stbOption_TabPage0.Controls.Add(Me._fraTab_0)
		Me._stbOption_TabPage0.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage0.Name = "_stbOption_TabPage0"
		Me._stbOption_TabPage0.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage0.TabIndex = 0
		Me._stbOption_TabPage0.Text = "General"
		'
		'_fraTab_0
		'
		Me._fraTab_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_0.Controls.Add(Me._fraOption_0)
		Me._fraTab_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_0, CType(0, Short))
		Me._fraTab_0.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_0.Name = "_fraTab_0"
		Me._fraTab_0.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_0.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_0.TabIndex = 9
		Me._fraTab_0.TabStop = False
		'
		'_fraOption_0
		'
		Me._fraOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraOption_0.Controls.Add(Me._cboOption_0)
		Me._fraOption_0.Controls.Add(Me._txtOption_1)
		Me._fraOption_0.Controls.Add(Me._cboOption_28)
		Me._fraOption_0.Controls.Add(Me._txtOption_29)
		Me._fraOption_0.Controls.Add(Me._lblOption_0)
		Me._fraOption_0.Controls.Add(Me._lblOption_1)
		Me._fraOption_0.Controls.Add(Me._lblOption_28)
		Me._fraOption_0.Controls.Add(Me._lblOption_29)
		Me._fraOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraOption.SetIndex(Me._fraOption_0, CType(0, Short))
		Me._fraOption_0.Location = New System.Drawing.Point(12, 12)
		Me._fraOption_0.Name = "_fraOption_0"
		Me._fraOption_0.Padding = New System.Windows.Forms.Padding(0)
		Me._fraOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOption_0.Size = New System.Drawing.Size(521, 77)
		Me._fraOption_0.TabIndex = 10
		Me._fraOption_0.TabStop = False
		Me._fraOption_0.Text = "Partial Differential Equation Handling"
		'
		'_cboOption_0
		'
		Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
		Me._cboOption_0.Location = New System.Drawing.Point(192, 24)
		Me._cboOption_0.Name = "_cboOption_0"
		Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_0.Size = New System.Drawing.Size(97, 21)
		Me._cboOption_0.TabIndex = 14
		Me._cboOption_0.TabStop = False
		Me._cboOption_0.Tag = "PDE_Method"
		'
		'_txtOption_1
		'
		Me._txtOption_1.AcceptsReturn = True
		Me._txtOption_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_1, CType(1, Short))
		Me._txtOption_1.Location = New System.Drawing.Point(448, 25)
		Me._txtOption_1.MaxLength = 0
		Me._txtOption_1.Name = "_txtOption_1"
		Me._txtOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_1.Size = New System.Drawing.Size(57, 20)
		Me._txtOption_1.TabIndex = 13
		Me._txtOption_1.TabStop = False
		Me._txtOption_1.Tag = "Nodes"
		Me._txtOption_1.Text = "20"
		Me._txtOption_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cboOption_28
		'
		Me._cboOption_28.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_28, CType(28, Short))
		Me._cboOption_28.Location = New System.Drawing.Point(192, 48)
		Me._cboOption_28.Name = "_cboOption_28"
		Me._cboOption_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_28.Size = New System.Drawing.Size(97, 21)
		Me._cboOption_28.TabIndex = 12
		Me._cboOption_28.TabStop = False
		Me._cboOption_28.Tag = "Flux_Limiter"
		'
		'_txtOption_29
		'
		Me._txtOption_29.AcceptsReturn = True
		Me._txtOption_29.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_29, CType(29, Short))
		Me._txtOption_29.Location = New System.Drawing.Point(448, 48)
		Me._txtOption_29.MaxLength = 0
		Me._txtOption_29.Name = "_txtOption_29"
		Me._txtOption_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_29.Size = New System.Drawing.Size(57, 20)
		Me._txtOption_29.TabIndex = 11
		Me._txtOption_29.TabStop = False
		Me._txtOption_29.Tag = "NR"
		Me._txtOption_29.Text = "20"
		Me._txtOption_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_lblOption_0
		'
		Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
		Me._lblOption_0.Location = New System.Drawing.Point(16, 26)
		Me._lblOption_0.Name = "_lblOption_0"
		Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_0.Size = New System.Drawing.Size(177, 17)
		Me._lblOption_0.TabIndex = 18
		Me._lblOption_0.Text = "Discretization Method To Be Used"
		'
		'_lblOption_1
		'
		Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
		Me._lblOption_1.Location = New System.Drawing.Point(316, 26)
		Me._lblOption_1.Name = "_lblOption_1"
		Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_1.Size = New System.Drawing.Size(139, 17)
		Me._lblOption_1.TabIndex = 17
		Me._lblOption_1.Text = "Number Of Nodes"
		'
		'_lblOption_28
		'
		Me._lblOption_28.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_28, CType(28, Short))
		Me._lblOption_28.Location = New System.Drawing.Point(16, 50)
		Me._lblOption_28.Name = "_lblOption_28"
		Me._lblOption_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_28.Size = New System.Drawing.Size(177, 17)
		Me._lblOption_28.TabIndex = 16
		Me._lblOption_28.Text = "Flux Limiter To Be Used"
		'
		'_lblOption_29
		'
		Me._lblOption_29.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_29, CType(29, Short))
		Me._lblOption_29.Location = New System.Drawing.Point(316, 49)
		Me._lblOption_29.Name = "_lblOption_29"
		Me._lblOption_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_29.Size = New System.Drawing.Size(149, 17)
		Me._lblOption_29.TabIndex = 15
		Me._lblOption_29.Text = "Number Of Radial Nodes"
		'
		'_stbOption_TabPage1
		'
		Me._stbOption_TabPage1.Controls.Add(Me._fraTab_1)
		Me._stbOption_TabPage1.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage1.Name = "_stbOption_TabPage1"
		Me._stbOption_TabPage1.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage1.TabIndex = 1
		Me._stbOption_TabPage1.Text = "Material/Momentum Balance"
		'
		'_fraTab_1
		'
		Me._fraTab_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_1.Controls.Add(Me._cboOption_4)
		Me._fraTab_1.Controls.Add(Me._cboOption_3)
		Me._fraTab_1.Controls.Add(Me._cboOption_30)
		Me._fraTab_1.Controls.Add(Me._lblOption_4)
		Me._fraTab_1.Controls.Add(Me._lblOption_3)
		Me._fraTab_1.Controls.Add(Me._lblOption_30)
		Me._fraTab_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_1, CType(1, Short))
		Me._fraTab_1.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_1.Name = "_fraTab_1"
		Me._fraTab_1.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_1.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_1.TabIndex = 19
		Me._fraTab_1.TabStop = False
		'
		'_cboOption_4
		'
		Me._cboOption_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_4, CType(4, Short))
		Me._cboOption_4.Location = New System.Drawing.Point(184, 40)
		Me._cboOption_4.Name = "_cboOption_4"
		Me._cboOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_4.Size = New System.Drawing.Size(345, 21)
		Me._cboOption_4.TabIndex = 22
		Me._cboOption_4.TabStop = False
		Me._cboOption_4.Tag = "Momentum_Balance_Type"
		'
		'_cboOption_3
		'
		Me._cboOption_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_3, CType(3, Short))
		Me._cboOption_3.Location = New System.Drawing.Point(184, 16)
		Me._cboOption_3.Name = "_cboOption_3"
		Me._cboOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_3.Size = New System.Drawing.Size(345, 21)
		Me._cboOption_3.TabIndex = 21
		Me._cboOption_3.TabStop = False
		Me._cboOption_3.Tag = "Material_Balance_Assumption"
		'
		'_cboOption_30
		'
		Me._cboOption_30.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_30, CType(30, Short))
		Me._cboOption_30.Location = New System.Drawing.Point(184, 64)
		Me._cboOption_30.Name = "_cboOption_30"
		Me._cboOption_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_30.Size = New System.Drawing.Size(345, 21)
		Me._cboOption_30.TabIndex = 20
		Me._cboOption_30.TabStop = False
		Me._cboOption_30.Tag = "Transport2DType"
		'
		'_lblOption_4
		'
		Me._lblOption_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_4, CType(4, Short))
		Me._lblOption_4.Location = New System.Drawing.Point(16, 42)
		Me._lblOption_4.Name = "_lblOption_4"
		Me._lblOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_4.Size = New System.Drawing.Size(211, 17)
		Me._lblOption_4.TabIndex = 25
		Me._lblOption_4.Text = "Momentum Balance Assumption"
		'
		'_lblOption_3
		'
		Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
		Me._lblOption_3.Location = New System.Drawing.Point(16, 18)
		Me._lblOption_3.Name = "_lblOption_3"
		Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_3.Size = New System.Drawing.Size(197, 17)
		Me._lblOption_3.TabIndex = 24
		Me._lblOption_3.Text = "Material Balance Assumption"
		'
		'_lblOption_30
		'
		Me._lblOption_30.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_30, CType(30, Short))
		Me._lblOption_30.Location = New System.Drawing.Point(16, 66)
		Me._lblOption_30.Name = "_lblOption_30"
		Me._lblOption_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_30.Size = New System.Drawing.Size(197, 17)
		Me._lblOption_30.TabIndex = 23
		Me._lblOption_30.Text = "2-D Dispersive Properties"
		'
		'_stbOption_TabPage2
		'
		Me._stbOption_TabPage2.Controls.Add(Me._fraTab_2)
		Me._stbOption_TabPage2.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage2.Name = "_stbOption_TabPage2"
		Me._stbOption_TabPage2.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage2.TabIndex = 2
		Me._stbOption_TabPage2.Text = "Kinetic Model"
		'
		'_fraTab_2
		'
		Me._fraTab_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_2.Controls.Add(Me._fraOption_2)
		Me._fraTab_2.Controls.Add(Me._fraOption_1)
		Me._fraTab_2.Controls.Add(Me._cboOption_5)
		Me._fraTab_2.Controls.Add(Me._fraOption_3)
		Me._fraTab_2.Controls.Add(Me._lblOption_5)
		Me._fraTab_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_2, CType(2, Short))
		Me._fraTab_2.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_2.Name = "_fraTab_2"
		Me._fraTab_2.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_2.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_2.TabIndex = 26
		Me._fraTab_2.TabStop = False
		'
		'_fraOption_2
		'
		Me._fraOption_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOption_2.Controls.Add(Me._cboOption_10)
		Me._fraOption_2.Controls.Add(Me._cboOption_9)
		Me._fraOption_2.Controls.Add(Me._cboOption_8)
		Me._fraOption_2.Controls.Add(Me._lblOption_10)
		Me._fraOption_2.Controls.Add(Me._lblOption_9)
		Me._fraOption_2.Controls.Add(Me._lblOption_8)
		Me._fraOption_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraOption.SetIndex(Me._fraOption_2, CType(2, Short))
		Me._fraOption_2.Location = New System.Drawing.Point(12, 144)
		Me._fraOption_2.Name = "_fraOption_2"
		Me._fraOption_2.Padding = New System.Windows.Forms.Padding(0)
		Me._fraOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOption_2.Size = New System.Drawing.Size(521, 97)
		Me._fraOption_2.TabIndex = 40
		Me._fraOption_2.TabStop = False
		Me._fraOption_2.Text = "Mass Transfer Coefficients"
		'
		'_cboOption_10
		'
		Me._cboOption_10.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_10, CType(10, Short))
		Me._cboOption_10.Location = New System.Drawing.Point(250, 40)
		Me._cboOption_10.Name = "_cboOption_10"
		Me._cboOption_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_10.Size = New System.Drawing.Size(255, 21)
		Me._cboOption_10.TabIndex = 43
		Me._cboOption_10.TabStop = False
		Me._cboOption_10.Tag = "Cycle_Corrected"
		'
		'_cboOption_9
		'
		Me._cboOption_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_9, CType(9, Short))
		Me._cboOption_9.Location = New System.Drawing.Point(250, 64)
		Me._cboOption_9.Name = "_cboOption_9"
		Me._cboOption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_9.Size = New System.Drawing.Size(255, 21)
		Me._cboOption_9.TabIndex = 42
		Me._cboOption_9.TabStop = False
		Me._cboOption_9.Tag = "MTC_Estimation_Assumption"
		'
		'_cboOption_8
		'
		Me._cboOption_8.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_8, CType(8, Short))
		Me._cboOption_8.Location = New System.Drawing.Point(250, 16)
		Me._cboOption_8.Name = "_cboOption_8"
		Me._cboOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_8.Size = New System.Drawing.Size(255, 21)
		Me._cboOption_8.TabIndex = 41
		Me._cboOption_8.TabStop = False
		Me._cboOption_8.Tag = "MTC_Type"
		'
		'_lblOption_10
		'
		Me._lblOption_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_10, CType(10, Short))
		Me._lblOption_10.Location = New System.Drawing.Point(8, 42)
		Me._lblOption_10.Name = "_lblOption_10"
		Me._lblOption_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_10.Size = New System.Drawing.Size(269, 17)
		Me._lblOption_10.TabIndex = 46
		Me._lblOption_10.Text = "Apply Cyclic Correction"
		'
		'_lblOption_9
		'
		Me._lblOption_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_9, CType(9, Short))
		Me._lblOption_9.Location = New System.Drawing.Point(8, 66)
		Me._lblOption_9.Name = "_lblOption_9"
		Me._lblOption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_9.Size = New System.Drawing.Size(298, 17)
		Me._lblOption_9.TabIndex = 45
		Me._lblOption_9.Text = "Estimated Mass Transfer Coefficient Assumption"
		'
		'_lblOption_8
		'
		Me._lblOption_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_8, CType(8, Short))
		Me._lblOption_8.Location = New System.Drawing.Point(8, 18)
		Me._lblOption_8.Name = "_lblOption_8"
		Me._lblOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_8.Size = New System.Drawing.Size(258, 17)
		Me._lblOption_8.TabIndex = 44
		Me._lblOption_8.Text = "Form Of Mass Transfer Coefficient"
		'
		'_fraOption_1
		'
		Me._fraOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOption_1.Controls.Add(Me._cboOption_7)
		Me._fraOption_1.Controls.Add(Me._cboOption_6)
		Me._fraOption_1.Controls.Add(Me._cboOption_31)
		Me._fraOption_1.Controls.Add(Me._lblOption_7)
		Me._fraOption_1.Controls.Add(Me._lblOption_6)
		Me._fraOption_1.Controls.Add(Me._lblOption_31)
		Me._fraOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraOption.SetIndex(Me._fraOption_1, CType(1, Short))
		Me._fraOption_1.Location = New System.Drawing.Point(12, 40)
		Me._fraOption_1.Name = "_fraOption_1"
		Me._fraOption_1.Padding = New System.Windows.Forms.Padding(0)
		Me._fraOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOption_1.Size = New System.Drawing.Size(521, 97)
		Me._fraOption_1.TabIndex = 33
		Me._fraOption_1.TabStop = False
		Me._fraOption_1.Text = "Kinetic Model"
		'
		'_cboOption_7
		'
		Me._cboOption_7.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_7, CType(7, Short))
		Me._cboOption_7.Location = New System.Drawing.Point(184, 40)
		Me._cboOption_7.Name = "_cboOption_7"
		Me._cboOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_7.Size = New System.Drawing.Size(321, 21)
		Me._cboOption_7.TabIndex = 36
		Me._cboOption_7.TabStop = False
		Me._cboOption_7.Tag = "Lumped_Form"
		'
		'_cboOption_6
		'
		Me._cboOption_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_6, CType(6, Short))
		Me._cboOption_6.Location = New System.Drawing.Point(184, 16)
		Me._cboOption_6.Name = "_cboOption_6"
		Me._cboOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_6.Size = New System.Drawing.Size(321, 21)
		Me._cboOption_6.TabIndex = 35
		Me._cboOption_6.TabStop = False
		Me._cboOption_6.Tag = "Kinetic_Model"
		'
		'_cboOption_31
		'
		Me._cboOption_31.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_31, CType(31, Short))
		Me._cboOption_31.Location = New System.Drawing.Point(184, 64)
		Me._cboOption_31.Name = "_cboOption_31"
		Me._cboOption_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_31.Size = New System.Drawing.Size(321, 21)
		Me._cboOption_31.TabIndex = 34
		Me._cboOption_31.TabStop = False
		Me._cboOption_31.Tag = "DiffType"
		'
		'_lblOption_7
		'
		Me._lblOption_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_7, CType(7, Short))
		Me._lblOption_7.Location = New System.Drawing.Point(8, 42)
		Me._lblOption_7.Name = "_lblOption_7"
		Me._lblOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_7.Size = New System.Drawing.Size(233, 17)
		Me._lblOption_7.TabIndex = 39
		Me._lblOption_7.Text = "Form Of Lumped Resistance Model"
		'
		'_lblOption_6
		'
		Me._lblOption_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_6, CType(6, Short))
		Me._lblOption_6.Location = New System.Drawing.Point(8, 18)
		Me._lblOption_6.Name = "_lblOption_6"
		Me._lblOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_6.Size = New System.Drawing.Size(220, 17)
		Me._lblOption_6.TabIndex = 38
		Me._lblOption_6.Text = "Kinetic Model Assumption"
		'
		'_lblOption_31
		'
		Me._lblOption_31.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_31, CType(31, Short))
		Me._lblOption_31.Location = New System.Drawing.Point(8, 66)
		Me._lblOption_31.Name = "_lblOption_31"
		Me._lblOption_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_31.Size = New System.Drawing.Size(220, 17)
		Me._lblOption_31.TabIndex = 37
		Me._lblOption_31.Text = "Molecular Diffusivities"
		'
		'_cboOption_5
		'
		Me._cboOption_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_5, CType(5, Short))
		Me._cboOption_5.Location = New System.Drawing.Point(140, 16)
		Me._cboOption_5.Name = "_cboOption_5"
		Me._cboOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_5.Size = New System.Drawing.Size(113, 21)
		Me._cboOption_5.TabIndex = 32
		Me._cboOption_5.TabStop = False
		Me._cboOption_5.Tag = "Film_Model"
		'
		'_fraOption_3
		'
		Me._fraOption_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraOption_3.Controls.Add(Me._cboOption_33)
		Me._fraOption_3.Controls.Add(Me._txtOption_32)
		Me._fraOption_3.Controls.Add(Me._lblOption_32)
		Me._fraOption_3.Controls.Add(Me._lblOption_33)
		Me._fraOption_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraOption.SetIndex(Me._fraOption_3, CType(3, Short))
		Me._fraOption_3.Location = New System.Drawing.Point(12, 248)
		Me._fraOption_3.Name = "_fraOption_3"
		Me._fraOption_3.Padding = New System.Windows.Forms.Padding(0)
		Me._fraOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOption_3.Size = New System.Drawing.Size(521, 73)
		Me._fraOption_3.TabIndex = 27
		Me._fraOption_3.TabStop = False
		Me._fraOption_3.Text = "Particle Material Balance"
		'
		'_cboOption_33
		'
		Me._cboOption_33.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_33, CType(33, Short))
		Me._cboOption_33.Location = New System.Drawing.Point(108, 40)
		Me._cboOption_33.Name = "_cboOption_33"
		Me._cboOption_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_33.Size = New System.Drawing.Size(109, 21)
		Me._cboOption_33.TabIndex = 29
		Me._cboOption_33.TabStop = False
		Me._cboOption_33.Tag = "EffDiffType"
		'
		'_txtOption_32
		'
		Me._txtOption_32.AcceptsReturn = True
		Me._txtOption_32.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_32, CType(32, Short))
		Me._txtOption_32.Location = New System.Drawing.Point(108, 16)
		Me._txtOption_32.MaxLength = 0
		Me._txtOption_32.Name = "_txtOption_32"
		Me._txtOption_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_32.Size = New System.Drawing.Size(57, 20)
		Me._txtOption_32.TabIndex = 28
		Me._txtOption_32.TabStop = False
		Me._txtOption_32.Tag = "NPart"
		Me._txtOption_32.Text = "20"
		Me._txtOption_32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_lblOption_32
		'
		Me._lblOption_32.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_32.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_32, CType(32, Short))
		Me._lblOption_32.Location = New System.Drawing.Point(8, 17)
		Me._lblOption_32.Name = "_lblOption_32"
		Me._lblOption_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_32.Size = New System.Drawing.Size(115, 17)
		Me._lblOption_32.TabIndex = 31
		Me._lblOption_32.Text = "Number Of Nodes"
		'
		'_lblOption_33
		'
		Me._lblOption_33.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_33, CType(33, Short))
		Me._lblOption_33.Location = New System.Drawing.Point(8, 42)
		Me._lblOption_33.Name = "_lblOption_33"
		Me._lblOption_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_33.Size = New System.Drawing.Size(130, 17)
		Me._lblOption_33.TabIndex = 30
		Me._lblOption_33.Text = "Effective Diffusivity"
		'
		'_lblOption_5
		'
		Me._lblOption_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_5, CType(5, Short))
		Me._lblOption_5.Location = New System.Drawing.Point(20, 18)
		Me._lblOption_5.Name = "_lblOption_5"
		Me._lblOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_5.Size = New System.Drawing.Size(183, 17)
		Me._lblOption_5.TabIndex = 47
		Me._lblOption_5.Text = "Film Model Assumption"
		'
		'_stbOption_TabPage3
		'
		Me._stbOption_TabPage3.Controls.Add(Me._fraTab_3)
		Me._stbOption_TabPage3.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage3.Name = "_stbOption_TabPage3"
		Me._stbOption_TabPage3.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage3.TabIndex = 3
		Me._stbOption_TabPage3.Text = "Isotherm"
		'
		'_fraTab_3
		'
		Me._fraTab_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_3.Controls.Add(Me._cboOption_12)
		Me._fraTab_3.Controls.Add(Me._cboOption_11)
		Me._fraTab_3.Controls.Add(Me.cmdIsoData)
		Me._fraTab_3.Controls.Add(Me._cboOption_34)
		Me._fraTab_3.Controls.Add(Me._cboOption_35)
		Me._fraTab_3.Controls.Add(Me._lblOption_12)
		Me._fraTab_3.Controls.Add(Me._lblOption_11)
		Me._fraTab_3.Controls.Add(Me._lblOption_34)
		Me._fraTab_3.Controls.Add(Me._lblOption_35)
		Me._fraTab_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_3, CType(3, Short))
		Me._fraTab_3.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_3.Name = "_fraTab_3"
		Me._fraTab_3.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_3.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_3.TabIndex = 48
		Me._fraTab_3.TabStop = False
		'
		'_cboOption_12
		'
		Me._cboOption_12.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_12, CType(12, Short))
		Me._cboOption_12.Location = New System.Drawing.Point(160, 40)
		Me._cboOption_12.Name = "_cboOption_12"
		Me._cboOption_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_12.Size = New System.Drawing.Size(369, 21)
		Me._cboOption_12.TabIndex = 52
		Me._cboOption_12.TabStop = False
		Me._cboOption_12.Tag = "Isotherm_Dependency"
		'
		'_cboOption_11
		'
		Me._cboOption_11.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_11, CType(11, Short))
		Me._cboOption_11.Location = New System.Drawing.Point(160, 16)
		Me._cboOption_11.Name = "_cboOption_11"
		Me._cboOption_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_11.Size = New System.Drawing.Size(369, 21)
		Me._cboOption_11.TabIndex = 51
		Me._cboOption_11.TabStop = False
		Me._cboOption_11.Tag = "Isotherm_Form"
		'
		'cmdIsoData
		'
		Me.cmdIsoData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdIsoData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdIsoData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdIsoData.Location = New System.Drawing.Point(352, 296)
		Me.cmdIsoData.Name = "cmdIsoData"
		Me.cmdIsoData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdIsoData.Size = New System.Drawing.Size(177, 25)
		Me.cmdIsoData.TabIndex = 50
		Me.cmdIsoData.Text = "&Open Isotherm Database"
		Me.cmdIsoData.UseVisualStyleBackColor = False
		Me.cmdIsoData.Visible = False
		'
		'_cboOption_34
		'
		Me._cboOption_34.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_34.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_34, CType(34, Short))
		Me._cboOption_34.Location = New System.Drawing.Point(160, 64)
		Me._cboOption_34.Name = "_cboOption_34"
		Me._cboOption_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_34.Size = New System.Drawing.Size(369, 21)
		Me._cboOption_34.TabIndex = 49
		Me._cboOption_34.TabStop = False
		Me._cboOption_34.Tag = "IASType"
		'
		'_cboOption_35
		'
		Me._cboOption_35.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_35.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_35, CType(35, Short))
		Me._cboOption_35.Location = New System.Drawing.Point(160, 88)
		Me._cboOption_35.Name = "_cboOption_35"
		Me._cboOption_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_35.Size = New System.Drawing.Size(369, 21)
		Me._cboOption_35.TabIndex = 49
		Me._cboOption_35.TabStop = False
		Me._cboOption_35.Tag = "Isotherm_FugacityCalc"
		'
		'_lblOption_12
		'
		Me._lblOption_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_12, CType(12, Short))
		Me._lblOption_12.Location = New System.Drawing.Point(16, 42)
		Me._lblOption_12.Name = "_lblOption_12"
		Me._lblOption_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_12.Size = New System.Drawing.Size(175, 17)
		Me._lblOption_12.TabIndex = 55
		Me._lblOption_12.Text = "Isotherm Dependency"
		'
		'_lblOption_11
		'
		Me._lblOption_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_11, CType(11, Short))
		Me._lblOption_11.Location = New System.Drawing.Point(16, 18)
		Me._lblOption_11.Name = "_lblOption_11"
		Me._lblOption_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_11.Size = New System.Drawing.Size(185, 17)
		Me._lblOption_11.TabIndex = 54
		Me._lblOption_11.Text = "Isotherm Assumed For Layer"
		'
		'_lblOption_34
		'
		Me._lblOption_34.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_34.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_34, CType(34, Short))
		Me._lblOption_34.Location = New System.Drawing.Point(16, 66)
		Me._lblOption_34.Name = "_lblOption_34"
		Me._lblOption_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_34.Size = New System.Drawing.Size(166, 17)
		Me._lblOption_34.TabIndex = 53
		Me._lblOption_34.Text = "Adsorbed Solution Theory"
		'
		'_lblOption_35
		'
		Me._lblOption_35.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_35.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_35, CType(35, Short))
		Me._lblOption_35.Location = New System.Drawing.Point(16, 90)
		Me._lblOption_35.Name = "_lblOption_35"
		Me._lblOption_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_35.Size = New System.Drawing.Size(166, 17)
		Me._lblOption_35.TabIndex = 53
		Me._lblOption_35.Text = "Use Fugacity In Isotherm"
		'
		'_stbOption_TabPage4
		'
		Me._stbOption_TabPage4.Controls.Add(Me._fraTab_4)
		Me._stbOption_TabPage4.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage4.Name = "_stbOption_TabPage4"
		Me._stbOption_TabPage4.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage4.TabIndex = 4
		Me._stbOption_TabPage4.Text = "Energy Balance"
		'
		'_fraTab_4
		'
		Me._fraTab_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_4.Controls.Add(Me._cboOption_36)
		Me._fraTab_4.Controls.Add(Me._lblOption_36)
		Me._fraTab_4.Controls.Add(Me._cboOption_14)
		Me._fraTab_4.Controls.Add(Me._cboOption_17)
		Me._fraTab_4.Controls.Add(Me._cboOption_16)
		Me._fraTab_4.Controls.Add(Me._cboOption_15)
		Me._fraTab_4.Controls.Add(Me._cboOption_13)
		Me._fraTab_4.Controls.Add(Me._cboOption_18)
		Me._fraTab_4.Controls.Add(Me._cboOption_19)
		Me._fraTab_4.Controls.Add(Me._lblOption_14)
		Me._fraTab_4.Controls.Add(Me._lblOption_17)
		Me._fraTab_4.Controls.Add(Me._lblOption_16)
		Me._fraTab_4.Controls.Add(Me._lblOption_15)
		Me._fraTab_4.Controls.Add(Me._lblOption_13)
		Me._fraTab_4.Controls.Add(Me._lblOption_18)
		Me._fraTab_4.Controls.Add(Me._lblOption_19)
		Me._fraTab_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_4, CType(4, Short))
		Me._fraTab_4.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_4.Name = "_fraTab_4"
		Me._fraTab_4.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_4.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_4.TabIndex = 73
		Me._fraTab_4.TabStop = False
		'
		'_cboOption_36
		'
		Me._cboOption_36.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_36.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_36, CType(36, Short))
		Me._cboOption_36.Location = New System.Drawing.Point(234, 184)
		Me._cboOption_36.Name = "_cboOption_36"
		Me._cboOption_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_36.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_36.TabIndex = 88
		Me._cboOption_36.TabStop = False
		Me._cboOption_36.Tag = "Solid_Heat_Capacity_Type"
		'
		'_lblOption_36
		'
		Me._lblOption_36.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_36.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_36, CType(36, Short))
		Me._lblOption_36.Location = New System.Drawing.Point(16, 186)
		Me._lblOption_36.Name = "_lblOption_36"
		Me._lblOption_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_36.Size = New System.Drawing.Size(247, 17)
		Me._lblOption_36.TabIndex = 89
		Me._lblOption_36.Text = "Solid Phase Heat Capacity"
		'
		'_cboOption_14
		'
		Me._cboOption_14.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_14, CType(14, Short))
		Me._cboOption_14.Location = New System.Drawing.Point(234, 40)
		Me._cboOption_14.Name = "_cboOption_14"
		Me._cboOption_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_14.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_14.TabIndex = 80
		Me._cboOption_14.TabStop = False
		Me._cboOption_14.Tag = "Heat_AdsPhase_Type"
		'
		'_cboOption_17
		'
		Me._cboOption_17.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_17, CType(17, Short))
		Me._cboOption_17.Location = New System.Drawing.Point(234, 112)
		Me._cboOption_17.Name = "_cboOption_17"
		Me._cboOption_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_17.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_17.Sorted = True
		Me._cboOption_17.TabIndex = 79
		Me._cboOption_17.TabStop = False
		Me._cboOption_17.Tag = "Kg_Type"
		'
		'_cboOption_16
		'
		Me._cboOption_16.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_16, CType(16, Short))
		Me._cboOption_16.Location = New System.Drawing.Point(234, 88)
		Me._cboOption_16.Name = "_cboOption_16"
		Me._cboOption_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_16.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_16.TabIndex = 78
		Me._cboOption_16.TabStop = False
		Me._cboOption_16.Tag = "HTC_Type"
		'
		'_cboOption_15
		'
		Me._cboOption_15.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_15, CType(15, Short))
		Me._cboOption_15.Location = New System.Drawing.Point(234, 64)
		Me._cboOption_15.Name = "_cboOption_15"
		Me._cboOption_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_15.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_15.TabIndex = 77
		Me._cboOption_15.TabStop = False
		Me._cboOption_15.Tag = "Delta_Heat_Type"
		'
		'_cboOption_13
		'
		Me._cboOption_13.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_13, CType(13, Short))
		Me._cboOption_13.Location = New System.Drawing.Point(234, 16)
		Me._cboOption_13.Name = "_cboOption_13"
		Me._cboOption_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_13.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_13.TabIndex = 76
		Me._cboOption_13.TabStop = False
		Me._cboOption_13.Tag = "Energy_Balance_Type"
		'
		'_cboOption_18
		'
		Me._cboOption_18.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_18, CType(18, Short))
		Me._cboOption_18.Location = New System.Drawing.Point(234, 136)
		Me._cboOption_18.Name = "_cboOption_18"
		Me._cboOption_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_18.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_18.TabIndex = 75
		Me._cboOption_18.TabStop = False
		Me._cboOption_18.Tag = "Wall_EB_Type"
		'
		'_cboOption_19
		'
		Me._cboOption_19.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_19, CType(19, Short))
		Me._cboOption_19.Location = New System.Drawing.Point(234, 160)
		Me._cboOption_19.Name = "_cboOption_19"
		Me._cboOption_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_19.Size = New System.Drawing.Size(295, 21)
		Me._cboOption_19.TabIndex = 74
		Me._cboOption_19.TabStop = False
		Me._cboOption_19.Tag = "Hw_Type"
		'
		'_lblOption_14
		'
		Me._lblOption_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_14, CType(14, Short))
		Me._lblOption_14.Location = New System.Drawing.Point(16, 42)
		Me._lblOption_14.Name = "_lblOption_14"
		Me._lblOption_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_14.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_14.TabIndex = 87
		Me._lblOption_14.Text = "Consider Heat Of Adsorbed Phase"
		'
		'_lblOption_17
		'
		Me._lblOption_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_17, CType(17, Short))
		Me._lblOption_17.Location = New System.Drawing.Point(16, 114)
		Me._lblOption_17.Name = "_lblOption_17"
		Me._lblOption_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_17.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_17.TabIndex = 86
		Me._lblOption_17.Text = "Form Of Gas Thermal Conductivity"
		'
		'_lblOption_16
		'
		Me._lblOption_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_16, CType(16, Short))
		Me._lblOption_16.Location = New System.Drawing.Point(16, 90)
		Me._lblOption_16.Name = "_lblOption_16"
		Me._lblOption_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_16.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_16.TabIndex = 85
		Me._lblOption_16.Text = "Form Of Heat Transfer Coefficient"
		'
		'_lblOption_15
		'
		Me._lblOption_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_15, CType(15, Short))
		Me._lblOption_15.Location = New System.Drawing.Point(16, 66)
		Me._lblOption_15.Name = "_lblOption_15"
		Me._lblOption_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_15.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_15.TabIndex = 84
		Me._lblOption_15.Text = "Heat Of Adsorption Assumption"
		'
		'_lblOption_13
		'
		Me._lblOption_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_13, CType(13, Short))
		Me._lblOption_13.Location = New System.Drawing.Point(16, 18)
		Me._lblOption_13.Name = "_lblOption_13"
		Me._lblOption_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_13.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_13.TabIndex = 83
		Me._lblOption_13.Text = "Energy Balance Assumption"
		'
		'_lblOption_18
		'
		Me._lblOption_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_18, CType(18, Short))
		Me._lblOption_18.Location = New System.Drawing.Point(16, 138)
		Me._lblOption_18.Name = "_lblOption_18"
		Me._lblOption_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_18.Size = New System.Drawing.Size(202, 17)
		Me._lblOption_18.TabIndex = 82
		Me._lblOption_18.Text = "Heat Transfer To Environment"
		'
		'_lblOption_19
		'
		Me._lblOption_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_19, CType(19, Short))
		Me._lblOption_19.Location = New System.Drawing.Point(16, 162)
		Me._lblOption_19.Name = "_lblOption_19"
		Me._lblOption_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_19.Size = New System.Drawing.Size(247, 17)
		Me._lblOption_19.TabIndex = 81
		Me._lblOption_19.Text = "Form of Gas-Wall Heat Transfer Coefficient"
		'
		'_stbOption_TabPage5
		'
		Me._stbOption_TabPage5.Controls.Add(Me._fraTab_5)
		Me._stbOption_TabPage5.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage5.Name = "_stbOption_TabPage5"
		Me._stbOption_TabPage5.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage5.TabIndex = 5
		Me._stbOption_TabPage5.Text = "Reaction"
		'
		'_fraTab_5
		'
		Me._fraTab_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_5.Controls.Add(Me._cboOption_20)
		Me._fraTab_5.Controls.Add(Me._cboOption_23)
		Me._fraTab_5.Controls.Add(Me._cboOption_24)
		Me._fraTab_5.Controls.Add(Me._txtOption_25)
		Me._fraTab_5.Controls.Add(Me._cboOption_21)
		Me._fraTab_5.Controls.Add(Me._cboOption_37)
		Me._fraTab_5.Controls.Add(Me._txtOption_22)
		Me._fraTab_5.Controls.Add(Me._cboOption_26)
		Me._fraTab_5.Controls.Add(Me._cboOption_27)
		Me._fraTab_5.Controls.Add(Me._lblOption_20)
		Me._fraTab_5.Controls.Add(Me._lblOption_23)
		Me._fraTab_5.Controls.Add(Me._lblOption_24)
		Me._fraTab_5.Controls.Add(Me._lblOption_25)
		Me._fraTab_5.Controls.Add(Me._lblOption_21)
		Me._fraTab_5.Controls.Add(Me._lblOption_37)
		Me._fraTab_5.Controls.Add(Me._lblOption_22)
		Me._fraTab_5.Controls.Add(Me._lblOption_27)
		Me._fraTab_5.Controls.Add(Me._lblOption_26)
		Me._fraTab_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_5, CType(5, Short))
		Me._fraTab_5.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_5.Name = "_fraTab_5"
		Me._fraTab_5.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_5.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_5.TabIndex = 56
		Me._fraTab_5.TabStop = False
		'
		'_cboOption_20
		'
		Me._cboOption_20.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_20, CType(20, Short))
		Me._cboOption_20.Location = New System.Drawing.Point(188, 16)
		Me._cboOption_20.Name = "_cboOption_20"
		Me._cboOption_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_20.Size = New System.Drawing.Size(185, 21)
		Me._cboOption_20.TabIndex = 64
		Me._cboOption_20.TabStop = False
		Me._cboOption_20.Tag = "Reaction_Type"
		'
		'_cboOption_23
		'
		Me._cboOption_23.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_23, CType(23, Short))
		Me._cboOption_23.Location = New System.Drawing.Point(188, 88)
		Me._cboOption_23.Name = "_cboOption_23"
		Me._cboOption_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_23.Size = New System.Drawing.Size(185, 21)
		Me._cboOption_23.TabIndex = 63
		Me._cboOption_23.TabStop = False
		Me._cboOption_23.Tag = "Heterogenous_Type"
		'
		'_cboOption_24
		'
		Me._cboOption_24.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_24, CType(24, Short))
		Me._cboOption_24.Location = New System.Drawing.Point(188, 112)
		Me._cboOption_24.Name = "_cboOption_24"
		Me._cboOption_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_24.Size = New System.Drawing.Size(121, 21)
		Me._cboOption_24.TabIndex = 62
		Me._cboOption_24.TabStop = False
		Me._cboOption_24.Tag = "Catalytic_Rate_Type"
		'
		'_txtOption_25
		'
		Me._txtOption_25.AcceptsReturn = True
		Me._txtOption_25.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_25, CType(25, Short))
		Me._txtOption_25.Location = New System.Drawing.Point(492, 112)
		Me._txtOption_25.MaxLength = 0
		Me._txtOption_25.Name = "_txtOption_25"
		Me._txtOption_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_25.Size = New System.Drawing.Size(41, 20)
		Me._txtOption_25.TabIndex = 61
		Me._txtOption_25.TabStop = False
		Me._txtOption_25.Tag = "Catalytic_Reactions"
		Me._txtOption_25.Text = "1"
		Me._txtOption_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cboOption_21
		'
		Me._cboOption_21.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_21, CType(21, Short))
		Me._cboOption_21.Location = New System.Drawing.Point(188, 64)
		Me._cboOption_21.Name = "_cboOption_21"
		Me._cboOption_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_21.Size = New System.Drawing.Size(121, 21)
		Me._cboOption_21.TabIndex = 60
		Me._cboOption_21.TabStop = False
		Me._cboOption_21.Tag = "Gas_Reaction_Rate_Type"
		'
		'_cboOption_37
		'
		Me._cboOption_37.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_37.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_37, CType(37, Short))
		Me._cboOption_37.Location = New System.Drawing.Point(188, 40)
		Me._cboOption_37.Name = "_cboOption_37"
		Me._cboOption_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_37.Size = New System.Drawing.Size(121, 21)
		Me._cboOption_37.TabIndex = 60
		Me._cboOption_37.TabStop = False
		Me._cboOption_37.Tag = "Reaction_Form"
		'
		'_txtOption_22
		'
		Me._txtOption_22.AcceptsReturn = True
		Me._txtOption_22.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_22, CType(22, Short))
		Me._txtOption_22.Location = New System.Drawing.Point(492, 64)
		Me._txtOption_22.MaxLength = 0
		Me._txtOption_22.Name = "_txtOption_22"
		Me._txtOption_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_22.Size = New System.Drawing.Size(41, 20)
		Me._txtOption_22.TabIndex = 59
		Me._txtOption_22.TabStop = False
		Me._txtOption_22.Tag = "Gas_Reactions"
		Me._txtOption_22.Text = "1"
		Me._txtOption_22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cboOption_26
		'
		Me._cboOption_26.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_26, CType(26, Short))
		Me._cboOption_26.Location = New System.Drawing.Point(188, 136)
		Me._cboOption_26.Name = "_cboOption_26"
		Me._cboOption_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_26.Size = New System.Drawing.Size(121, 21)
		Me._cboOption_26.TabIndex = 58
		Me._cboOption_26.TabStop = False
		Me._cboOption_26.Tag = "Solids_Present"
		'
		'_cboOption_27
		'
		Me._cboOption_27.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_27, CType(27, Short))
		Me._cboOption_27.Location = New System.Drawing.Point(412, 136)
		Me._cboOption_27.Name = "_cboOption_27"
		Me._cboOption_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_27.Size = New System.Drawing.Size(121, 21)
		Me._cboOption_27.TabIndex = 57
		Me._cboOption_27.Tag = "SolidComponentList"
		'
		'_lblOption_20
		'
		Me._lblOption_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_20, CType(20, Short))
		Me._lblOption_20.Location = New System.Drawing.Point(12, 18)
		Me._lblOption_20.Name = "_lblOption_20"
		Me._lblOption_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_20.Size = New System.Drawing.Size(170, 17)
		Me._lblOption_20.TabIndex = 72
		Me._lblOption_20.Text = "Reactions Present"
		'
		'_lblOption_23
		'
		Me._lblOption_23.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_23, CType(23, Short))
		Me._lblOption_23.Location = New System.Drawing.Point(12, 90)
		Me._lblOption_23.Name = "_lblOption_23"
		Me._lblOption_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_23.Size = New System.Drawing.Size(222, 17)
		Me._lblOption_23.TabIndex = 71
		Me._lblOption_23.Text = "Heterogenous Reaction Assumption"
		'
		'_lblOption_24
		'
		Me._lblOption_24.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_24, CType(24, Short))
		Me._lblOption_24.Location = New System.Drawing.Point(12, 114)
		Me._lblOption_24.Name = "_lblOption_24"
		Me._lblOption_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_24.Size = New System.Drawing.Size(222, 17)
		Me._lblOption_24.TabIndex = 70
		Me._lblOption_24.Text = "Heterogenous Rate Dependency"
		'
		'_lblOption_25
		'
		Me._lblOption_25.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_25, CType(25, Short))
		Me._lblOption_25.Location = New System.Drawing.Point(316, 114)
		Me._lblOption_25.Name = "_lblOption_25"
		Me._lblOption_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_25.Size = New System.Drawing.Size(198, 17)
		Me._lblOption_25.TabIndex = 69
		Me._lblOption_25.Text = "Number Of Heterogenous Reactions"
		'
		'_lblOption_21
		'
		Me._lblOption_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_21, CType(21, Short))
		Me._lblOption_21.Location = New System.Drawing.Point(12, 66)
		Me._lblOption_21.Name = "_lblOption_21"
		Me._lblOption_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_21.Size = New System.Drawing.Size(213, 17)
		Me._lblOption_21.TabIndex = 68
		Me._lblOption_21.Text = "Homogenous Rate Dependency"
		'
		'_lblOption_37
		'
		Me._lblOption_37.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_37.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_37, CType(37, Short))
		Me._lblOption_37.Location = New System.Drawing.Point(12, 42)
		Me._lblOption_37.Name = "_lblOption_37"
		Me._lblOption_37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_37.Size = New System.Drawing.Size(213, 17)
		Me._lblOption_37.TabIndex = 68
		Me._lblOption_37.Text = "Reaction Implementation"
		'
		'_lblOption_22
		'
		Me._lblOption_22.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_22, CType(22, Short))
		Me._lblOption_22.Location = New System.Drawing.Point(316, 66)
		Me._lblOption_22.Name = "_lblOption_22"
		Me._lblOption_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_22.Size = New System.Drawing.Size(198, 17)
		Me._lblOption_22.TabIndex = 67
		Me._lblOption_22.Text = "Number Of Homogenous Reactions"
		'
		'_lblOption_27
		'
		Me._lblOption_27.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_27, CType(27, Short))
		Me._lblOption_27.Location = New System.Drawing.Point(316, 138)
		Me._lblOption_27.Name = "_lblOption_27"
		Me._lblOption_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_27.Size = New System.Drawing.Size(131, 17)
		Me._lblOption_27.TabIndex = 66
		Me._lblOption_27.Text = "Solid Reactant List"
		'
		'_lblOption_26
		'
		Me._lblOption_26.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_26, CType(26, Short))
		Me._lblOption_26.Location = New System.Drawing.Point(12, 138)
		Me._lblOption_26.Name = "_lblOption_26"
		Me._lblOption_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_26.Size = New System.Drawing.Size(213, 17)
		Me._lblOption_26.TabIndex = 65
		Me._lblOption_26.Text = "Are Solid Reactants Present"
		'
		'_stbOption_TabPage6
		'
		Me._stbOption_TabPage6.Controls.Add(Me._fraTab_6)
		Me._stbOption_TabPage6.Location = New System.Drawing.Point(4, 25)
		Me._stbOption_TabPage6.Name = "_stbOption_TabPage6"
		Me._stbOption_TabPage6.Size = New System.Drawing.Size(545, 328)
		Me._stbOption_TabPage6.TabIndex = 6
		Me._stbOption_TabPage6.Text = "Procedures"
		'
		'_fraTab_6
		'
		Me._fraTab_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraTab_6.Controls.Add(Me.lstProc)
		Me._fraTab_6.Controls.Add(Me.lblProc)
		Me._fraTab_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTab.SetIndex(Me._fraTab_6, CType(6, Short))
		Me._fraTab_6.Location = New System.Drawing.Point(4, 0)
		Me._fraTab_6.Name = "_fraTab_6"
		Me._fraTab_6.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTab_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTab_6.Size = New System.Drawing.Size(545, 329)
		Me._fraTab_6.TabIndex = 88
		Me._fraTab_6.TabStop = False
		'
		'lstProc
		'
		Me.lstProc.BackColor = System.Drawing.SystemColors.Window
		Me.lstProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstProc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstProc.Location = New System.Drawing.Point(288, 16)
		Me.lstProc.Name = "lstProc"
		Me.lstProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstProc.Size = New System.Drawing.Size(241, 303)
		Me.lstProc.Sorted = True
		Me.lstProc.TabIndex = 89
		'
		'lblProc
		'
		Me.lblProc.BackColor = System.Drawing.SystemColors.Control
		Me.lblProc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
		Me.lblProc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProc.Location = New System.Drawing.Point(8, 18)
		Me.lblProc.Name = "lblProc"
		Me.lblProc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProc.Size = New System.Drawing.Size(259, 199)
		Me.lblProc.TabIndex = 90
		Me.lblProc.Text = resources.GetString("lblProc.Text")
		'
		'Gas_Layer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Controls.Add(Me.fraMain)
		Me.Name = "Gas_Layer"
		Me.Size = New System.Drawing.Size(701, 387)
		Me.fraMain.ResumeLayout(False)
		Me.stbOption.ResumeLayout(False)
		Me._stbOption_TabPage0.ResumeLayout(False)
		Me._fraTab_0.ResumeLayout(False)
		Me._fraOption_0.ResumeLayout(False)
		Me._fraOption_0.PerformLayout()
		Me._stbOption_TabPage1.ResumeLayout(False)
		Me._fraTab_1.ResumeLayout(False)
		Me._stbOption_TabPage2.ResumeLayout(False)
		Me._fraTab_2.ResumeLayout(False)
		Me._fraOption_2.ResumeLayout(False)
		Me._fraOption_1.ResumeLayout(False)
		Me._fraOption_3.ResumeLayout(False)
		Me._fraOption_3.PerformLayout()
		Me._stbOption_TabPage3.ResumeLayout(False)
		Me._fraTab_3.ResumeLayout(False)
		Me._stbOption_TabPage4.ResumeLayout(False)
		Me._fraTab_4.ResumeLayout(False)
		Me._stbOption_TabPage5.ResumeLayout(False)
		Me._fraTab_5.ResumeLayout(False)
		Me._fraTab_5.PerformLayout()
		Me._stbOption_TabPage6.ResumeLayout(False)
		Me._fraTab_6.ResumeLayout(False)
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdButtons, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraTab, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class
