<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gas_Node
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
	Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
	Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
	Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cmdMain_0 = New System.Windows.Forms.Button
		Me._cmdMain_1 = New System.Windows.Forms.Button
		Me.fraMain = New System.Windows.Forms.GroupBox
		Me._cboOption_0 = New System.Windows.Forms.ComboBox
		Me._lblOption_0 = New System.Windows.Forms.Label
		Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.fraMain.SuspendLayout()
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
		Me._cmdMain_0.Location = New System.Drawing.Point(272, 20)
		Me._cmdMain_0.Name = "_cmdMain_0"
		Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_0.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_0.TabIndex = 2
		Me._cmdMain_0.Text = "Results"
		Me.ToolTip1.SetToolTip(Me._cmdMain_0, "Open results table")
		Me._cmdMain_0.UseVisualStyleBackColor = False
		Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
		Me._cmdMain_1.Location = New System.Drawing.Point(272, 48)
		Me._cmdMain_1.Name = "_cmdMain_1"
		Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_1.TabIndex = 1
		Me._cmdMain_1.Text = "Help"
		Me.ToolTip1.SetToolTip(Me._cmdMain_1, "Open help page")
		Me._cmdMain_1.UseVisualStyleBackColor = False
		Me.fraMain.BackColor = System.Drawing.SystemColors.Control
		Me.fraMain.Controls.Add(Me._cboOption_0)
		Me.fraMain.Controls.Add(Me._cmdMain_0)
		Me.fraMain.Controls.Add(Me._cmdMain_1)
		Me.fraMain.Controls.Add(Me._lblOption_0)
		Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMain.Location = New System.Drawing.Point(6, 0)
		Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
		Me.fraMain.Name = "fraMain"
		Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMain.Size = New System.Drawing.Size(377, 81)
		Me.fraMain.TabIndex = 0
		Me.fraMain.TabStop = False
		Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
		Me._cboOption_0.Location = New System.Drawing.Point(80, 22)
		Me._cboOption_0.Name = "_cboOption_0"
		Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_0.Size = New System.Drawing.Size(177, 21)
		Me._cboOption_0.TabIndex = 3
		Me._cboOption_0.TabStop = False
		Me._cboOption_0.Tag = "Model_Type"
		Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
		Me._lblOption_0.Location = New System.Drawing.Point(16, 24)
		Me._lblOption_0.Name = "_lblOption_0"
		Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_0.Size = New System.Drawing.Size(79, 17)
		Me._lblOption_0.TabIndex = 4
		Me._lblOption_0.Text = "Model Type"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Controls.Add(Me.fraMain)
		Me.Name = "Gas_Node"
		Me.Size = New System.Drawing.Size(389, 87)
		Me.fraMain.ResumeLayout(False)
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
