<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class pCont
	Inherits UserControlBase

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
	Friend WithEvents tmrMain As System.Windows.Forms.Timer
	Friend WithEvents _cboOption_6 As System.Windows.Forms.ComboBox
	Friend WithEvents _txtOption_8 As System.Windows.Forms.TextBox
	Friend WithEvents _txtOption_7 As System.Windows.Forms.TextBox
	Friend WithEvents _cboOption_5 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblOption_6 As System.Windows.Forms.Label
	Friend WithEvents _lblUOM_8 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_8 As System.Windows.Forms.Label
	Friend WithEvents _lblUOM_7 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_7 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_5 As System.Windows.Forms.Label
	Friend WithEvents fraClip As System.Windows.Forms.GroupBox
	Friend WithEvents _txtExternal_3 As System.Windows.Forms.TextBox
	Friend WithEvents _txtExternal_2 As System.Windows.Forms.TextBox
	Friend WithEvents _txtOption_4 As System.Windows.Forms.TextBox
	Friend WithEvents _txtOption_2 As System.Windows.Forms.TextBox
	Friend WithEvents _txtOption_3 As System.Windows.Forms.TextBox
	Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_1 As System.Windows.Forms.ComboBox
	Friend WithEvents _lblType_3 As System.Windows.Forms.Label
	Friend WithEvents _lblType_2 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_4 As System.Windows.Forms.Label
	Friend WithEvents _lblUOM_2 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
	Friend WithEvents _lblUOM_3 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_3 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
	Friend WithEvents fraGeneral As System.Windows.Forms.GroupBox
	Friend WithEvents cmdResults As System.Windows.Forms.Button
	Friend WithEvents cmdHelp As System.Windows.Forms.Button
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
	Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents lblType As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents lblUOM As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents txtExternal As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Friend WithEvents txtOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.fraClip = New System.Windows.Forms.GroupBox()
        Me._cboOption_6 = New System.Windows.Forms.ComboBox()
        Me._txtOption_8 = New System.Windows.Forms.TextBox()
        Me._txtOption_7 = New System.Windows.Forms.TextBox()
        Me._cboOption_5 = New System.Windows.Forms.ComboBox()
        Me._lblOption_6 = New System.Windows.Forms.Label()
        Me._lblUOM_8 = New System.Windows.Forms.Label()
        Me._lblOption_8 = New System.Windows.Forms.Label()
        Me._lblUOM_7 = New System.Windows.Forms.Label()
        Me._lblOption_7 = New System.Windows.Forms.Label()
        Me._lblOption_5 = New System.Windows.Forms.Label()
        Me.fraGeneral = New System.Windows.Forms.GroupBox()
        Me._txtExternal_3 = New System.Windows.Forms.TextBox()
        Me._txtExternal_2 = New System.Windows.Forms.TextBox()
        Me._txtOption_4 = New System.Windows.Forms.TextBox()
        Me._txtOption_2 = New System.Windows.Forms.TextBox()
        Me._txtOption_3 = New System.Windows.Forms.TextBox()
        Me._cboOption_0 = New System.Windows.Forms.ComboBox()
        Me._cboOption_1 = New System.Windows.Forms.ComboBox()
        Me._lblType_3 = New System.Windows.Forms.Label()
        Me._lblType_2 = New System.Windows.Forms.Label()
        Me._lblOption_4 = New System.Windows.Forms.Label()
        Me._lblUOM_2 = New System.Windows.Forms.Label()
        Me._lblOption_2 = New System.Windows.Forms.Label()
        Me._lblUOM_3 = New System.Windows.Forms.Label()
        Me._lblOption_0 = New System.Windows.Forms.Label()
        Me._lblOption_3 = New System.Windows.Forms.Label()
        Me._lblOption_1 = New System.Windows.Forms.Label()
        Me.cmdResults = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblType = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblUOM = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtExternal = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.fraMain.SuspendLayout()
        Me.fraClip.SuspendLayout()
        Me.fraGeneral.SuspendLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUOM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExternal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me.fraClip)
        Me.fraMain.Controls.Add(Me.fraGeneral)
        Me.fraMain.Controls.Add(Me.cmdResults)
        Me.fraMain.Controls.Add(Me.cmdHelp)
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(6, 0)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(425, 297)
        Me.fraMain.TabIndex = 0
        Me.fraMain.TabStop = False
        '
        'fraClip
        '
        Me.fraClip.BackColor = System.Drawing.SystemColors.Control
        Me.fraClip.Controls.Add(Me._cboOption_6)
        Me.fraClip.Controls.Add(Me._txtOption_8)
        Me.fraClip.Controls.Add(Me._txtOption_7)
        Me.fraClip.Controls.Add(Me._cboOption_5)
        Me.fraClip.Controls.Add(Me._lblOption_6)
        Me.fraClip.Controls.Add(Me._lblUOM_8)
        Me.fraClip.Controls.Add(Me._lblOption_8)
        Me.fraClip.Controls.Add(Me._lblUOM_7)
        Me.fraClip.Controls.Add(Me._lblOption_7)
        Me.fraClip.Controls.Add(Me._lblOption_5)
        Me.fraClip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraClip.Location = New System.Drawing.Point(8, 164)
        Me.fraClip.Name = "fraClip"
        Me.fraClip.Padding = New System.Windows.Forms.Padding(0)
        Me.fraClip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraClip.Size = New System.Drawing.Size(305, 121)
        Me.fraClip.TabIndex = 6
        Me.fraClip.TabStop = False
        Me.fraClip.Text = "Output"
        '
        '_cboOption_6
        '
        Me._cboOption_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_6, CType(6, Short))
        Me._cboOption_6.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboOption_6.Location = New System.Drawing.Point(144, 43)
        Me._cboOption_6.Name = "_cboOption_6"
        Me._cboOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_6.Size = New System.Drawing.Size(73, 21)
        Me._cboOption_6.TabIndex = 25
        Me._cboOption_6.Tag = "Normalize"
        '
        '_txtOption_8
        '
        Me._txtOption_8.AcceptsReturn = True
        Me._txtOption_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_8, CType(8, Short))
        Me._txtOption_8.Location = New System.Drawing.Point(144, 92)
        Me._txtOption_8.MaxLength = 0
        Me._txtOption_8.Name = "_txtOption_8"
        Me._txtOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_8.Size = New System.Drawing.Size(73, 20)
        Me._txtOption_8.TabIndex = 23
        Me._txtOption_8.Tag = "Maximum"
        Me._txtOption_8.Text = "1"
        Me._txtOption_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOption_7
        '
        Me._txtOption_7.AcceptsReturn = True
        Me._txtOption_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_7, CType(7, Short))
        Me._txtOption_7.Location = New System.Drawing.Point(144, 69)
        Me._txtOption_7.MaxLength = 0
        Me._txtOption_7.Name = "_txtOption_7"
        Me._txtOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_7.Size = New System.Drawing.Size(73, 20)
        Me._txtOption_7.TabIndex = 20
        Me._txtOption_7.Tag = "Minimum"
        Me._txtOption_7.Text = "1"
        Me._txtOption_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cboOption_5
        '
        Me._cboOption_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_5, CType(5, Short))
        Me._cboOption_5.Items.AddRange(New Object() {"Yes", "No"})
        Me._cboOption_5.Location = New System.Drawing.Point(144, 18)
        Me._cboOption_5.Name = "_cboOption_5"
        Me._cboOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_5.Size = New System.Drawing.Size(73, 21)
        Me._cboOption_5.TabIndex = 7
        Me._cboOption_5.Tag = "Clipping"
        '
        '_lblOption_6
        '
        Me._lblOption_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_6, CType(6, Short))
        Me._lblOption_6.Location = New System.Drawing.Point(8, 45)
        Me._lblOption_6.Name = "_lblOption_6"
        Me._lblOption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_6.Size = New System.Drawing.Size(172, 17)
        Me._lblOption_6.TabIndex = 26
        Me._lblOption_6.Text = "Apply Output Normailzation"
        '
        '_lblUOM_8
        '
        Me._lblUOM_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblUOM_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUOM_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOM.SetIndex(Me._lblUOM_8, CType(8, Short))
        Me._lblUOM_8.Location = New System.Drawing.Point(224, 93)
        Me._lblUOM_8.Name = "_lblUOM_8"
        Me._lblUOM_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUOM_8.Size = New System.Drawing.Size(73, 17)
        Me._lblUOM_8.TabIndex = 24
        Me._lblUOM_8.Tag = "Maximum"
        Me._lblUOM_8.Text = "kmol/s"
        '
        '_lblOption_8
        '
        Me._lblOption_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_8, CType(8, Short))
        Me._lblOption_8.Location = New System.Drawing.Point(8, 93)
        Me._lblOption_8.Name = "_lblOption_8"
        Me._lblOption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_8.Size = New System.Drawing.Size(121, 17)
        Me._lblOption_8.TabIndex = 22
        Me._lblOption_8.Text = "Maximum"
        '
        '_lblUOM_7
        '
        Me._lblUOM_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblUOM_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUOM_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOM.SetIndex(Me._lblUOM_7, CType(7, Short))
        Me._lblUOM_7.Location = New System.Drawing.Point(224, 70)
        Me._lblUOM_7.Name = "_lblUOM_7"
        Me._lblUOM_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUOM_7.Size = New System.Drawing.Size(73, 17)
        Me._lblUOM_7.TabIndex = 21
        Me._lblUOM_7.Tag = "Minimum"
        Me._lblUOM_7.Text = "kmol/s"
        '
        '_lblOption_7
        '
        Me._lblOption_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_7, CType(7, Short))
        Me._lblOption_7.Location = New System.Drawing.Point(8, 70)
        Me._lblOption_7.Name = "_lblOption_7"
        Me._lblOption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_7.Size = New System.Drawing.Size(129, 17)
        Me._lblOption_7.TabIndex = 19
        Me._lblOption_7.Text = "Minimum"
        '
        '_lblOption_5
        '
        Me._lblOption_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_5, CType(5, Short))
        Me._lblOption_5.Location = New System.Drawing.Point(8, 20)
        Me._lblOption_5.Name = "_lblOption_5"
        Me._lblOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_5.Size = New System.Drawing.Size(129, 17)
        Me._lblOption_5.TabIndex = 8
        Me._lblOption_5.Text = "Apply Output Clipping"
        '
        'fraGeneral
        '
        Me.fraGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.fraGeneral.Controls.Add(Me._txtExternal_3)
        Me.fraGeneral.Controls.Add(Me._txtExternal_2)
        Me.fraGeneral.Controls.Add(Me._txtOption_4)
        Me.fraGeneral.Controls.Add(Me._txtOption_2)
        Me.fraGeneral.Controls.Add(Me._txtOption_3)
        Me.fraGeneral.Controls.Add(Me._cboOption_0)
        Me.fraGeneral.Controls.Add(Me._cboOption_1)
        Me.fraGeneral.Controls.Add(Me._lblType_3)
        Me.fraGeneral.Controls.Add(Me._lblType_2)
        Me.fraGeneral.Controls.Add(Me._lblOption_4)
        Me.fraGeneral.Controls.Add(Me._lblUOM_2)
        Me.fraGeneral.Controls.Add(Me._lblOption_2)
        Me.fraGeneral.Controls.Add(Me._lblUOM_3)
        Me.fraGeneral.Controls.Add(Me._lblOption_0)
        Me.fraGeneral.Controls.Add(Me._lblOption_3)
        Me.fraGeneral.Controls.Add(Me._lblOption_1)
        Me.fraGeneral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraGeneral.Location = New System.Drawing.Point(8, 16)
        Me.fraGeneral.Name = "fraGeneral"
        Me.fraGeneral.Padding = New System.Windows.Forms.Padding(0)
        Me.fraGeneral.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraGeneral.Size = New System.Drawing.Size(409, 141)
        Me.fraGeneral.TabIndex = 3
        Me.fraGeneral.TabStop = False
        Me.fraGeneral.Text = "General"
        '
        '_txtExternal_3
        '
        Me._txtExternal_3.AcceptsReturn = True
        Me._txtExternal_3.BackColor = System.Drawing.SystemColors.Control
        Me._txtExternal_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtExternal_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExternal.SetIndex(Me._txtExternal_3, CType(3, Short))
        Me._txtExternal_3.Location = New System.Drawing.Point(288, 69)
        Me._txtExternal_3.MaxLength = 0
        Me._txtExternal_3.Name = "_txtExternal_3"
        Me._txtExternal_3.ReadOnly = True
        Me._txtExternal_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtExternal_3.Size = New System.Drawing.Size(73, 20)
        Me._txtExternal_3.TabIndex = 28
        Me._txtExternal_3.Tag = "I_In"
        Me._txtExternal_3.Text = "1"
        Me._txtExternal_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtExternal_2
        '
        Me._txtExternal_2.AcceptsReturn = True
        Me._txtExternal_2.BackColor = System.Drawing.SystemColors.Control
        Me._txtExternal_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtExternal_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExternal.SetIndex(Me._txtExternal_2, CType(2, Short))
        Me._txtExternal_2.Location = New System.Drawing.Point(288, 90)
        Me._txtExternal_2.MaxLength = 0
        Me._txtExternal_2.Name = "_txtExternal_2"
        Me._txtExternal_2.ReadOnly = True
        Me._txtExternal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtExternal_2.Size = New System.Drawing.Size(73, 20)
        Me._txtExternal_2.TabIndex = 27
        Me._txtExternal_2.Tag = "I_Out"
        Me._txtExternal_2.Text = "1"
        Me._txtExternal_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOption_4
        '
        Me._txtOption_4.AcceptsReturn = True
        Me._txtOption_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_4, CType(4, Short))
        Me._txtOption_4.Location = New System.Drawing.Point(132, 112)
        Me._txtOption_4.MaxLength = 0
        Me._txtOption_4.Name = "_txtOption_4"
        Me._txtOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_4.Size = New System.Drawing.Size(73, 20)
        Me._txtOption_4.TabIndex = 18
        Me._txtOption_4.Tag = "Gain"
        Me._txtOption_4.Text = "1"
        Me._txtOption_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOption_2
        '
        Me._txtOption_2.AcceptsReturn = True
        Me._txtOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_2, CType(2, Short))
        Me._txtOption_2.Location = New System.Drawing.Point(132, 90)
        Me._txtOption_2.MaxLength = 0
        Me._txtOption_2.Name = "_txtOption_2"
        Me._txtOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_2.Size = New System.Drawing.Size(73, 20)
        Me._txtOption_2.TabIndex = 15
        Me._txtOption_2.Tag = "Bias"
        Me._txtOption_2.Text = "1"
        Me._txtOption_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtOption_3
        '
        Me._txtOption_3.AcceptsReturn = True
        Me._txtOption_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOption_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOption_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOption.SetIndex(Me._txtOption_3, CType(3, Short))
        Me._txtOption_3.Location = New System.Drawing.Point(132, 69)
        Me._txtOption_3.MaxLength = 0
        Me._txtOption_3.Name = "_txtOption_3"
        Me._txtOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOption_3.Size = New System.Drawing.Size(73, 20)
        Me._txtOption_3.TabIndex = 12
        Me._txtOption_3.Tag = "Set_Point"
        Me._txtOption_3.Text = "1"
        Me._txtOption_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_cboOption_0
        '
        Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
        Me._cboOption_0.Items.AddRange(New Object() {"Auto", "Manual"})
        Me._cboOption_0.Location = New System.Drawing.Point(132, 44)
        Me._cboOption_0.Name = "_cboOption_0"
        Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_0.Size = New System.Drawing.Size(73, 21)
        Me._cboOption_0.TabIndex = 11
        Me._cboOption_0.Tag = "Auto_Man"
        '
        '_cboOption_1
        '
        Me._cboOption_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_1, CType(1, Short))
        Me._cboOption_1.Items.AddRange(New Object() {"Direct", "Reverse"})
        Me._cboOption_1.Location = New System.Drawing.Point(132, 21)
        Me._cboOption_1.Name = "_cboOption_1"
        Me._cboOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_1.Size = New System.Drawing.Size(73, 21)
        Me._cboOption_1.TabIndex = 4
        Me._cboOption_1.Tag = "Action"
        '
        '_lblType_3
        '
        Me._lblType_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblType_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.SetIndex(Me._lblType_3, CType(3, Short))
        Me._lblType_3.Location = New System.Drawing.Point(368, 72)
        Me._lblType_3.Name = "_lblType_3"
        Me._lblType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblType_3.Size = New System.Drawing.Size(37, 13)
        Me._lblType_3.TabIndex = 30
        Me._lblType_3.Text = "Input"
        '
        '_lblType_2
        '
        Me._lblType_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblType_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.SetIndex(Me._lblType_2, CType(2, Short))
        Me._lblType_2.Location = New System.Drawing.Point(368, 93)
        Me._lblType_2.Name = "_lblType_2"
        Me._lblType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblType_2.Size = New System.Drawing.Size(37, 13)
        Me._lblType_2.TabIndex = 29
        Me._lblType_2.Text = "Output"
        '
        '_lblOption_4
        '
        Me._lblOption_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_4, CType(4, Short))
        Me._lblOption_4.Location = New System.Drawing.Point(8, 113)
        Me._lblOption_4.Name = "_lblOption_4"
        Me._lblOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_4.Size = New System.Drawing.Size(121, 17)
        Me._lblOption_4.TabIndex = 17
        Me._lblOption_4.Text = "Gain"
        '
        '_lblUOM_2
        '
        Me._lblUOM_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblUOM_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUOM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOM.SetIndex(Me._lblUOM_2, CType(2, Short))
        Me._lblUOM_2.Location = New System.Drawing.Point(212, 91)
        Me._lblUOM_2.Name = "_lblUOM_2"
        Me._lblUOM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUOM_2.Size = New System.Drawing.Size(73, 17)
        Me._lblUOM_2.TabIndex = 16
        Me._lblUOM_2.Tag = "Bias"
        Me._lblUOM_2.Text = "kmol/s"
        '
        '_lblOption_2
        '
        Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
        Me._lblOption_2.Location = New System.Drawing.Point(8, 91)
        Me._lblOption_2.Name = "_lblOption_2"
        Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_2.Size = New System.Drawing.Size(140, 17)
        Me._lblOption_2.TabIndex = 14
        Me._lblOption_2.Text = "Bias/Steady-State Value"
        '
        '_lblUOM_3
        '
        Me._lblUOM_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblUOM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUOM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOM.SetIndex(Me._lblUOM_3, CType(3, Short))
        Me._lblUOM_3.Location = New System.Drawing.Point(212, 71)
        Me._lblUOM_3.Name = "_lblUOM_3"
        Me._lblUOM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUOM_3.Size = New System.Drawing.Size(73, 15)
        Me._lblUOM_3.TabIndex = 13
        Me._lblUOM_3.Tag = "Set_Point"
        Me._lblUOM_3.Text = "kmol/s"
        '
        '_lblOption_0
        '
        Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
        Me._lblOption_0.Location = New System.Drawing.Point(8, 46)
        Me._lblOption_0.Name = "_lblOption_0"
        Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_0.Size = New System.Drawing.Size(129, 17)
        Me._lblOption_0.TabIndex = 10
        Me._lblOption_0.Text = "Mode Of Operation"
        '
        '_lblOption_3
        '
        Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
        Me._lblOption_3.Location = New System.Drawing.Point(8, 70)
        Me._lblOption_3.Name = "_lblOption_3"
        Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_3.Size = New System.Drawing.Size(105, 17)
        Me._lblOption_3.TabIndex = 9
        Me._lblOption_3.Text = "Set Point"
        '
        '_lblOption_1
        '
        Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
        Me._lblOption_1.Location = New System.Drawing.Point(8, 23)
        Me._lblOption_1.Name = "_lblOption_1"
        Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_1.Size = New System.Drawing.Size(105, 17)
        Me._lblOption_1.TabIndex = 5
        Me._lblOption_1.Text = "Output Action"
        '
        'cmdResults
        '
        Me.cmdResults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResults.Location = New System.Drawing.Point(320, 172)
        Me.cmdResults.Name = "cmdResults"
        Me.cmdResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResults.Size = New System.Drawing.Size(97, 25)
        Me.cmdResults.TabIndex = 2
        Me.cmdResults.Text = "Results"
        Me.cmdResults.UseVisualStyleBackColor = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(320, 204)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(97, 25)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 500
        '
        'pCont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "pCont"
        Me.Size = New System.Drawing.Size(437, 303)
        Me.fraMain.ResumeLayout(False)
        Me.fraClip.ResumeLayout(False)
        Me.fraClip.PerformLayout()
        Me.fraGeneral.ResumeLayout(False)
        Me.fraGeneral.PerformLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUOM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
