<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Liq_Bed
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
	Friend WithEvents _cboOption_1 As System.Windows.Forms.ComboBox
	Friend WithEvents _chkOption_0 As System.Windows.Forms.CheckBox
	Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
	Friend WithEvents fraHydro As System.Windows.Forms.GroupBox
	Friend WithEvents _txtOption_0 As System.Windows.Forms.TextBox
	Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents chkOption As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents txtOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraMain = New System.Windows.Forms.GroupBox()
		Me.pbxBed = New SYBEREN.UserControlBed()
		Me.grdLayer = New SYBEREN.UserControlGrid()
		Me.fraHydro = New System.Windows.Forms.GroupBox()
		Me._cboOption_1 = New System.Windows.Forms.ComboBox()
		Me._chkOption_0 = New System.Windows.Forms.CheckBox()
		Me._lblOption_1 = New System.Windows.Forms.Label()
		Me._txtOption_0 = New System.Windows.Forms.TextBox()
		Me._cmdMain_0 = New System.Windows.Forms.Button()
		Me._lblOption_0 = New System.Windows.Forms.Label()
		Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.chkOption = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.fraMain.SuspendLayout()
		Me.fraHydro.SuspendLayout()
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraMain
		'
		Me.fraMain.BackColor = System.Drawing.SystemColors.Control
		Me.fraMain.Controls.Add(Me.pbxBed)
		Me.fraMain.Controls.Add(Me.grdLayer)
		Me.fraMain.Controls.Add(Me.fraHydro)
		Me.fraMain.Controls.Add(Me._txtOption_0)
		Me.fraMain.Controls.Add(Me._cmdMain_0)
		Me.fraMain.Controls.Add(Me._lblOption_0)
		Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMain.Location = New System.Drawing.Point(6, 0)
		Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
		Me.fraMain.Name = "fraMain"
		Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMain.Size = New System.Drawing.Size(513, 361)
		Me.fraMain.TabIndex = 0
		Me.fraMain.TabStop = False
		'
		'pbxBed
		'
		Me.pbxBed.ControlContext = Nothing
		Me.pbxBed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
		Me.pbxBed.Location = New System.Drawing.Point(395, 10)
		Me.pbxBed.Name = "pbxBed"
		Me.pbxBed.Size = New System.Drawing.Size(108, 348)
		Me.pbxBed.TabIndex = 10
		'
		'grdLayer
		'
		Me.grdLayer.ControlContext = Nothing
		Me.grdLayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
		Me.grdLayer.Location = New System.Drawing.Point(16, 119)
		Me.grdLayer.Name = "grdLayer"
		Me.grdLayer.Size = New System.Drawing.Size(366, 203)
		Me.grdLayer.TabIndex = 9
		'
		'fraHydro
		'
		Me.fraHydro.BackColor = System.Drawing.SystemColors.Control
		Me.fraHydro.Controls.Add(Me._cboOption_1)
		Me.fraHydro.Controls.Add(Me._chkOption_0)
		Me.fraHydro.Controls.Add(Me._lblOption_1)
		Me.fraHydro.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHydro.Location = New System.Drawing.Point(16, 40)
		Me.fraHydro.Name = "fraHydro"
		Me.fraHydro.Padding = New System.Windows.Forms.Padding(0)
		Me.fraHydro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHydro.Size = New System.Drawing.Size(366, 73)
		Me.fraHydro.TabIndex = 7
		Me.fraHydro.TabStop = False
		Me.fraHydro.Text = "Hydrostatic Head Calculations"
		'
		'_cboOption_1
		'
		Me._cboOption_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboOption_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboOption.SetIndex(Me._cboOption_1, CType(1, Short))
		Me._cboOption_1.Location = New System.Drawing.Point(142, 44)
		Me._cboOption_1.Name = "_cboOption_1"
		Me._cboOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOption_1.Size = New System.Drawing.Size(133, 21)
		Me._cboOption_1.TabIndex = 10
		Me._cboOption_1.TabStop = False
		Me._cboOption_1.Tag = "Orientation"
		'
		'_chkOption_0
		'
		Me._chkOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOption.SetIndex(Me._chkOption_0, CType(0, Short))
		Me._chkOption_0.Location = New System.Drawing.Point(9, 24)
		Me._chkOption_0.Name = "_chkOption_0"
		Me._chkOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOption_0.Size = New System.Drawing.Size(261, 17)
		Me._chkOption_0.TabIndex = 8
		Me._chkOption_0.Text = "Enable Hydrostatic Head Calculations"
		Me._chkOption_0.UseVisualStyleBackColor = False
		'
		'_lblOption_1
		'
		Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
		Me._lblOption_1.Location = New System.Drawing.Point(7, 48)
		Me._lblOption_1.Name = "_lblOption_1"
		Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_1.Size = New System.Drawing.Size(205, 17)
		Me._lblOption_1.TabIndex = 9
		Me._lblOption_1.Text = "Assumed Bed Orientation"
		'
		'_txtOption_0
		'
		Me._txtOption_0.AcceptsReturn = True
		Me._txtOption_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOption_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOption_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOption.SetIndex(Me._txtOption_0, CType(0, Short))
		Me._txtOption_0.Location = New System.Drawing.Point(168, 16)
		Me._txtOption_0.MaxLength = 0
		Me._txtOption_0.Name = "_txtOption_0"
		Me._txtOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOption_0.Size = New System.Drawing.Size(41, 20)
		Me._txtOption_0.TabIndex = 5
		Me._txtOption_0.TabStop = False
		Me._txtOption_0.Tag = "Number_Layers"
		Me._txtOption_0.Text = "1"
		Me._txtOption_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_cmdMain_0
		'
		Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
		Me._cmdMain_0.Location = New System.Drawing.Point(15, 328)
		Me._cmdMain_0.Name = "_cmdMain_0"
		Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdMain_0.Size = New System.Drawing.Size(97, 25)
		Me._cmdMain_0.TabIndex = 1
		Me._cmdMain_0.Text = "Help"
		Me._cmdMain_0.UseVisualStyleBackColor = False
		'
		'_lblOption_0
		'
		Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
		Me._lblOption_0.Location = New System.Drawing.Point(13, 17)
		Me._lblOption_0.Name = "_lblOption_0"
		Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblOption_0.Size = New System.Drawing.Size(203, 17)
		Me._lblOption_0.TabIndex = 6
		Me._lblOption_0.Text = "Number Of Layers Within Bed"
		'
		'Liq_Bed
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.Controls.Add(Me.fraMain)
		Me.Name = "Liq_Bed"
		Me.Size = New System.Drawing.Size(525, 367)
		Me.fraMain.ResumeLayout(False)
		Me.fraMain.PerformLayout()
		Me.fraHydro.ResumeLayout(False)
		CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chkOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pbxBed As UserControlBed
	Friend WithEvents grdLayer As UserControlGrid
#End Region 
End Class
