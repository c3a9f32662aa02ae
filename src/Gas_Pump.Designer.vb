<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gas_Pump
	Inherits UserControlBase

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		IsInitializing = True
		InitializeComponent()
		IsInitializing = False
	End Sub

	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
	Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
	Friend WithEvents _cboOption_1 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
	Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
	Friend WithEvents _cmdMain_3 As System.Windows.Forms.Button
	Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
	Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraMain = New System.Windows.Forms.GroupBox()
		Me._cboOption_2 = New System.Windows.Forms.ComboBox()
		Me._cmdMain_1 = New System.Windows.Forms.Button()
		Me._cboOption_1 = New System.Windows.Forms.ComboBox()
		Me._cboOption_0 = New System.Windows.Forms.ComboBox()
		Me._cmdMain_2 = New System.Windows.Forms.Button()
		Me._cmdMain_3 = New System.Windows.Forms.Button()
		Me._cmdMain_0 = New System.Windows.Forms.Button()
		Me._lblOption_2 = New System.Windows.Forms.Label()
		Me._lblOption_1 = New System.Windows.Forms.Label()
		Me._lblOption_0 = New System.Windows.Forms.Label()
		Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.fraMain.SuspendLayout()
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraMain
		'
		Me.fraMain.BackColor = System.Drawing.SystemColors.Control
		Me.fraMain.Controls.Add(Me._cboOption_2)
		Me.fraMain.Controls.Add(Me._cmdMain_1)
		Me.fraMain.Controls.Add(Me._cboOption_1)
		Me.fraMain.Controls.Add(Me._cboOption_0)
		Me.fraMain.Controls.Add(Me._cmdMain_2)
		Me.fraMain.Controls.Add(Me._cmdMain_3)
		Me.fraMain.Controls.Add(Me._cmdMain_0)
		Me.fraMain.Controls.Add(Me._lblOption_2)
		Me.fraMain.Controls.Add(Me._lblOption_1)
		Me.fraMain.Controls.Add(Me._lblOption_0)
		Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMain.Location = New System.Drawing.Point(6, 0)
		Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
		Me.fraMain.Name = "fraMain"
		Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMain.Size = New System.Drawing.Size(425, 137)
		Me.fraMain.TabIndex = 0
		Me.fraMain.TabStop = False
		'
		'_cboOption_2
		'
		Me._cboOption_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_2, CType(2, Short))
		Me._cboOption_2.Location = New System.Drawing.Point(152, 40)
		Me._cboOption_2.Name = "_cboOption_2"
		Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_2.Size = New System.Drawing.Size(161, 21)
		Me._cboOption_2.TabIndex = 9
		Me._cboOption_2.TabStop = False
		Me._cboOption_2.Tag = "Performance_Type"
		'
		'_cmdMain_1
		'
		Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
		Me._cmdMain_1.Location = New System.Drawing.Point(320, 44)
		Me._cmdMain_1.Name = "_cmdMain_1"
		Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_1.TabIndex = 8
		Me._cmdMain_1.Text = "Report"
		Me._cmdMain_1.UseVisualStyleBackColor = False
		'
		'_cboOption_1
		'
		Me._cboOption_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_1, CType(1, Short))
		Me._cboOption_1.Location = New System.Drawing.Point(152, 64)
		Me._cboOption_1.Name = "_cboOption_1"
		Me._cboOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_1.Size = New System.Drawing.Size(49, 21)
		Me._cboOption_1.TabIndex = 5
		Me._cboOption_1.TabStop = False
		Me._cboOption_1.Tag = "Char_no"
		'
		'_cboOption_0
		'
		Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
		Me._cboOption_0.Location = New System.Drawing.Point(152, 16)
		Me._cboOption_0.Name = "_cboOption_0"
		Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_0.Size = New System.Drawing.Size(161, 21)
		Me._cboOption_0.TabIndex = 4
		Me._cboOption_0.TabStop = False
		Me._cboOption_0.Tag = "Pump_Type"
		'
		'_cmdMain_2
		'
		Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
		Me._cmdMain_2.Location = New System.Drawing.Point(320, 74)
		Me._cmdMain_2.Name = "_cmdMain_2"
		Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_2.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_2.TabIndex = 3
		Me._cmdMain_2.Text = "Results"
		Me._cmdMain_2.UseVisualStyleBackColor = False
		'
		'_cmdMain_3
		'
		Me._cmdMain_3.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_3, CType(3, Short))
		Me._cmdMain_3.Location = New System.Drawing.Point(320, 104)
		Me._cmdMain_3.Name = "_cmdMain_3"
		Me._cmdMain_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_3.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_3.TabIndex = 2
		Me._cmdMain_3.Text = "Help"
		Me._cmdMain_3.UseVisualStyleBackColor = False
		'
		'_cmdMain_0
		'
		Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
		Me._cmdMain_0.Location = New System.Drawing.Point(320, 14)
		Me._cmdMain_0.Name = "_cmdMain_0"
		Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_0.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_0.TabIndex = 1
		Me._cmdMain_0.Text = "Specify"
		Me._cmdMain_0.UseVisualStyleBackColor = False
		'
		'_lblOption_2
		'
		Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
		Me._lblOption_2.Location = New System.Drawing.Point(8, 42)
		Me._lblOption_2.Name = "_lblOption_2"
		Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_2.Size = New System.Drawing.Size(171, 17)
		Me._lblOption_2.TabIndex = 10
		Me._lblOption_2.Text = "Performance Curve Type"
		'
		'_lblOption_1
		'
		Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
		Me._lblOption_1.Location = New System.Drawing.Point(8, 66)
		Me._lblOption_1.Name = "_lblOption_1"
		Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_1.Size = New System.Drawing.Size(171, 17)
		Me._lblOption_1.TabIndex = 7
		Me._lblOption_1.Text = "Pump Characteristic Number"
		'
		'_lblOption_0
		'
		Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
		Me._lblOption_0.Location = New System.Drawing.Point(8, 18)
		Me._lblOption_0.Name = "_lblOption_0"
		Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_0.Size = New System.Drawing.Size(159, 17)
		Me._lblOption_0.TabIndex = 6
		Me._lblOption_0.Text = "Mode Of Operation Of Pump"
		'
		'Gas_Pump
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Controls.Add(Me.fraMain)
		Me.Name = "Gas_Pump"
		Me.Size = New System.Drawing.Size(437, 143)
		Me.fraMain.ResumeLayout(False)
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class
