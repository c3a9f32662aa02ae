<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Drawing.ToolboxBitmap(GetType(IonX_Bed), "IonX_Bed.ToolboxBitmap")> _
<Global.System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Bed")> _
Partial Class IonX_Bed
    Inherits UserControlBase
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'UserControl1 overrides dispose to clean up the component list.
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
    Friend WithEvents _txtOption_0 As System.Windows.Forms.TextBox
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents txtOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraMain = New System.Windows.Forms.GroupBox
        Me.grdLayer = New SYBEREN.UserControlGrid
        Me.pbxBed = New SYBEREN.UserControlBed
        Me._txtOption_0 = New System.Windows.Forms.TextBox
        Me._cmdMain_0 = New System.Windows.Forms.Button
        Me._lblOption_0 = New System.Windows.Forms.Label
        Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.fraMain.SuspendLayout()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me.grdLayer)
        Me.fraMain.Controls.Add(Me.pbxBed)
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
        'grdLayer
        '
        Me.grdLayer.ControlContext = Nothing
        Me.grdLayer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.grdLayer.Location = New System.Drawing.Point(16, 42)
        Me.grdLayer.Name = "grdLayer"
        Me.grdLayer.Size = New System.Drawing.Size(366, 280)
        Me.grdLayer.TabIndex = 9
        '
        'pbxBed
        '
        Me.pbxBed.ControlContext = Nothing
        Me.pbxBed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.pbxBed.Location = New System.Drawing.Point(395, 10)
        Me.pbxBed.Name = "pbxBed"
        Me.pbxBed.Size = New System.Drawing.Size(108, 348)
        Me.pbxBed.TabIndex = 8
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
        Me._lblOption_0.Size = New System.Drawing.Size(184, 17)
        Me._lblOption_0.TabIndex = 6
        Me._lblOption_0.Text = "Number Of Layers Within Bed"
        '
        'IonX_Bed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "IonX_Bed"
        Me.Size = New System.Drawing.Size(525, 367)
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdLayer As UserControlGrid
    Friend WithEvents pbxBed As UserControlBed
#End Region
End Class
