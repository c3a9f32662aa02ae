<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Gas_Pipe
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
	Friend WithEvents _cbooption_1 As System.Windows.Forms.ComboBox
	Friend WithEvents _cbooption_0 As System.Windows.Forms.ComboBox
	Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
	Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
	Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
	Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
	Friend WithEvents cbooption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraMain = New System.Windows.Forms.GroupBox
		Me._cbooption_1 = New System.Windows.Forms.ComboBox
		Me._cbooption_0 = New System.Windows.Forms.ComboBox
		Me._cmdMain_1 = New System.Windows.Forms.Button
		Me._cmdMain_2 = New System.Windows.Forms.Button
		Me._cmdMain_0 = New System.Windows.Forms.Button
		Me._lblOption_1 = New System.Windows.Forms.Label
		Me._lblOption_0 = New System.Windows.Forms.Label
		Me.cbooption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.fraMain.SuspendLayout()
		CType(Me.cbooption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.fraMain.BackColor = System.Drawing.SystemColors.Control
		Me.fraMain.Controls.Add(_cbooption_1)
		Me.fraMain.Controls.Add(_cbooption_0)
		Me.fraMain.Controls.Add(_cmdMain_1)
		Me.fraMain.Controls.Add(_cmdMain_2)
		Me.fraMain.Controls.Add(_cmdMain_0)
		Me.fraMain.Controls.Add(_lblOption_1)
		Me.fraMain.Controls.Add(_lblOption_0)
		Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMain.Location = New System.Drawing.Point(6, 0)
		Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
		Me.fraMain.Name = "fraMain"
		Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMain.Size = New System.Drawing.Size(457, 113)
		Me.fraMain.TabIndex = 0
		Me.fraMain.TabStop = False
		Me._cbooption_1.BackColor = System.Drawing.SystemColors.Window
		Me._cbooption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbooption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cbooption_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbooption.SetIndex(Me._cbooption_1, CType(1, Short))
		Me._cbooption_1.Location = New System.Drawing.Point(192, 40)
		Me._cbooption_1.Name = "_cbooption_1"
		Me._cbooption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cbooption_1.Size = New System.Drawing.Size(81, 21)
		Me._cbooption_1.TabIndex = 5
		Me._cbooption_1.TabStop = False
		Me._cbooption_1.Tag = "Density_Assumption"
		Me._cbooption_0.BackColor = System.Drawing.SystemColors.Window
		Me._cbooption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cbooption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cbooption_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbooption.SetIndex(Me._cbooption_0, CType(0, Short))
		Me._cbooption_0.Location = New System.Drawing.Point(192, 16)
		Me._cbooption_0.Name = "_cbooption_0"
		Me._cbooption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cbooption_0.Size = New System.Drawing.Size(153, 21)
		Me._cbooption_0.TabIndex = 4
		Me._cbooption_0.TabStop = False
		Me._cbooption_0.Tag = "Model_Type"
		Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
		Me._cmdMain_1.Location = New System.Drawing.Point(352, 47)
		Me._cmdMain_1.Name = "_cmdMain_1"
		Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_1.TabIndex = 3
		Me._cmdMain_1.Text = "Results"
		Me._cmdMain_1.UseVisualStyleBackColor = False
		Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
		Me._cmdMain_2.Location = New System.Drawing.Point(352, 80)
		Me._cmdMain_2.Name = "_cmdMain_2"
		Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_2.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_2.TabIndex = 2
		Me._cmdMain_2.Text = "Help"
		Me._cmdMain_2.UseVisualStyleBackColor = False
		Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
		Me._cmdMain_0.Location = New System.Drawing.Point(352, 14)
		Me._cmdMain_0.Name = "_cmdMain_0"
		Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_0.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_0.TabIndex = 1
		Me._cmdMain_0.Text = "Specify"
		Me._cmdMain_0.UseVisualStyleBackColor = False
		Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
		Me._lblOption_1.Location = New System.Drawing.Point(16, 42)
		Me._lblOption_1.Name = "_lblOption_1"
		Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_1.Size = New System.Drawing.Size(218, 17)
		Me._lblOption_1.TabIndex = 7
		Me._lblOption_1.Text = "Gas Density Assumption Along Pipe"
		Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
		Me._lblOption_0.Location = New System.Drawing.Point(16, 18)
		Me._lblOption_0.Name = "_lblOption_0"
		Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_0.Size = New System.Drawing.Size(169, 17)
		Me._lblOption_0.TabIndex = 6
		Me._lblOption_0.Text = "Model Type"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Controls.Add(fraMain)
		Me.Name = "Gas_Pipe"
		Me.Size = New System.Drawing.Size(469, 119)
		Me.fraMain.ResumeLayout(False)
		CType(Me.cbooption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
