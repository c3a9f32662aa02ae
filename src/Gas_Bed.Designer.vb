<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Drawing.ToolboxBitmap(GetType(Gas_Bed), "Gas_Bed.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Bed")>
partial class Gas_Bed
#Region "Windows Form Designer generated code "
	Inherits UserControlBase
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            UserControl_Terminate()
            If Not components Is Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
    Friend WithEvents _cboOption_3 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_1 As System.Windows.Forms.ComboBox
    Friend WithEvents _txtOption_0 As System.Windows.Forms.TextBox
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _lblOption_3 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents txtOption As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.grdLayer = New SYBEREN.UserControlGrid()
        Me.pbxBed = New SYBEREN.UserControlBed()
        Me._cmdMain_2 = New System.Windows.Forms.Button()
        Me._cmdMain_1 = New System.Windows.Forms.Button()
        Me._cboOption_3 = New System.Windows.Forms.ComboBox()
        Me._cboOption_2 = New System.Windows.Forms.ComboBox()
        Me._cboOption_1 = New System.Windows.Forms.ComboBox()
        Me._txtOption_0 = New System.Windows.Forms.TextBox()
        Me._cmdMain_0 = New System.Windows.Forms.Button()
        Me._lblOption_3 = New System.Windows.Forms.Label()
        Me._lblOption_2 = New System.Windows.Forms.Label()
        Me._lblOption_1 = New System.Windows.Forms.Label()
        Me._lblOption_0 = New System.Windows.Forms.Label()
        Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtOption = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.UltraDataSource = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.fraMain.SuspendLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me.grdLayer)
        Me.fraMain.Controls.Add(Me.pbxBed)
        Me.fraMain.Controls.Add(Me._cmdMain_2)
        Me.fraMain.Controls.Add(Me._cmdMain_1)
        Me.fraMain.Controls.Add(Me._cboOption_3)
        Me.fraMain.Controls.Add(Me._cboOption_2)
        Me.fraMain.Controls.Add(Me._cboOption_1)
        Me.fraMain.Controls.Add(Me._txtOption_0)
        Me.fraMain.Controls.Add(Me._cmdMain_0)
        Me.fraMain.Controls.Add(Me._lblOption_3)
        Me.fraMain.Controls.Add(Me._lblOption_2)
        Me.fraMain.Controls.Add(Me._lblOption_1)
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
        Me.grdLayer.Location = New System.Drawing.Point(16, 115)
        Me.grdLayer.Name = "grdLayer"
        Me.grdLayer.Size = New System.Drawing.Size(366, 207)
        Me.grdLayer.TabIndex = 18
        '
        'pbxBed
        '
        Me.pbxBed.ControlContext = Nothing
        Me.pbxBed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.pbxBed.Location = New System.Drawing.Point(395, 10)
        Me.pbxBed.Name = "pbxBed"
        Me.pbxBed.Size = New System.Drawing.Size(108, 348)
        Me.pbxBed.TabIndex = 17
        '
        '_cmdMain_2
        '
        Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
        Me._cmdMain_2.Location = New System.Drawing.Point(265, 328)
        Me._cmdMain_2.Name = "_cmdMain_2"
        Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_2.Size = New System.Drawing.Size(117, 25)
        Me._cmdMain_2.TabIndex = 14
        Me._cmdMain_2.Text = "Help"
        Me._cmdMain_2.UseVisualStyleBackColor = False
        '
        '_cmdMain_1
        '
        Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
        Me._cmdMain_1.Location = New System.Drawing.Point(140, 328)
        Me._cmdMain_1.Name = "_cmdMain_1"
        Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_1.Size = New System.Drawing.Size(117, 25)
        Me._cmdMain_1.TabIndex = 13
        Me._cmdMain_1.Text = "Results"
        Me._cmdMain_1.UseVisualStyleBackColor = False
        '
        '_cboOption_3
        '
        Me._cboOption_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_3, CType(3, Short))
        Me._cboOption_3.Location = New System.Drawing.Point(168, 88)
        Me._cboOption_3.Name = "_cboOption_3"
        Me._cboOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_3.Size = New System.Drawing.Size(137, 21)
        Me._cboOption_3.TabIndex = 11
        Me._cboOption_3.TabStop = False
        Me._cboOption_3.Tag = "IntHeatEx"
        '
        '_cboOption_2
        '
        Me._cboOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_2, CType(2, Short))
        Me._cboOption_2.Location = New System.Drawing.Point(168, 64)
        Me._cboOption_2.Name = "_cboOption_2"
        Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_2.Size = New System.Drawing.Size(137, 21)
        Me._cboOption_2.TabIndex = 9
        Me._cboOption_2.TabStop = False
        Me._cboOption_2.Tag = "Dimension"
        '
        '_cboOption_1
        '
        Me._cboOption_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_1, CType(1, Short))
        Me._cboOption_1.Location = New System.Drawing.Point(168, 40)
        Me._cboOption_1.Name = "_cboOption_1"
        Me._cboOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_1.Size = New System.Drawing.Size(137, 21)
        Me._cboOption_1.TabIndex = 8
        Me._cboOption_1.TabStop = False
        Me._cboOption_1.Tag = "Bed_Orientation"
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
        Me._cmdMain_0.Size = New System.Drawing.Size(117, 25)
        Me._cmdMain_0.TabIndex = 1
        Me._cmdMain_0.Text = "Specify"
        Me._cmdMain_0.UseVisualStyleBackColor = False
        '
        '_lblOption_3
        '
        Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
        Me._lblOption_3.Location = New System.Drawing.Point(13, 90)
        Me._lblOption_3.Name = "_lblOption_3"
        Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_3.Size = New System.Drawing.Size(156, 17)
        Me._lblOption_3.TabIndex = 12
        Me._lblOption_3.Text = "Internal Heat Exchanger"
        '
        '_lblOption_2
        '
        Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
        Me._lblOption_2.Location = New System.Drawing.Point(13, 66)
        Me._lblOption_2.Name = "_lblOption_2"
        Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_2.Size = New System.Drawing.Size(146, 17)
        Me._lblOption_2.TabIndex = 10
        Me._lblOption_2.Text = "Spatial Dimensions"
        '
        '_lblOption_1
        '
        Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
        Me._lblOption_1.Location = New System.Drawing.Point(13, 42)
        Me._lblOption_1.Name = "_lblOption_1"
        Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_1.Size = New System.Drawing.Size(146, 17)
        Me._lblOption_1.TabIndex = 7
        Me._lblOption_1.Text = "Bed Type"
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
        Me._lblOption_0.Size = New System.Drawing.Size(156, 17)
        Me._lblOption_0.TabIndex = 6
        Me._lblOption_0.Text = "Number Of Layers Within Bed"
        '
        'Gas_Bed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "Gas_Bed"
        Me.Size = New System.Drawing.Size(525, 367)
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraDataSource As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents pbxBed As SYBEREN.UserControlBed
    Friend WithEvents grdLayer As SYBEREN.UserControlGrid
#End Region
End Class
