<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Gas_Ramp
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
    Friend WithEvents _cmdMain_3 As System.Windows.Forms.Button
    Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_1 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._cmdMain_3 = New System.Windows.Forms.Button()
        Me._cmdMain_1 = New System.Windows.Forms.Button()
        Me._cmdMain_2 = New System.Windows.Forms.Button()
        Me._cmdMain_0 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me._cboOption_2 = New System.Windows.Forms.ComboBox()
        Me._cboOption_1 = New System.Windows.Forms.ComboBox()
        Me._cboOption_0 = New System.Windows.Forms.ComboBox()
        Me._lblOption_2 = New System.Windows.Forms.Label()
        Me._lblOption_1 = New System.Windows.Forms.Label()
        Me._lblOption_0 = New System.Windows.Forms.Label()
        Me.cboOption = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblOption = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraMain.SuspendLayout()
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdMain_3
        '
        Me._cmdMain_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_3, CType(3, Short))
        Me._cmdMain_3.Location = New System.Drawing.Point(160, 40)
        Me._cmdMain_3.Name = "_cmdMain_3"
        Me._cmdMain_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_3.Size = New System.Drawing.Size(153, 25)
        Me._cmdMain_3.TabIndex = 10
        Me._cmdMain_3.Text = "Estimate Notional Volume"
        Me.ToolTip1.SetToolTip(Me._cmdMain_3, "Estimate the notional bed volume when acting as a delay ramp")
        Me._cmdMain_3.UseVisualStyleBackColor = False
        '
        '_cmdMain_1
        '
        Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
        Me._cmdMain_1.Location = New System.Drawing.Point(320, 48)
        Me._cmdMain_1.Name = "_cmdMain_1"
        Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_1.TabIndex = 3
        Me._cmdMain_1.Text = "Results"
        Me.ToolTip1.SetToolTip(Me._cmdMain_1, "Open results table")
        Me._cmdMain_1.UseVisualStyleBackColor = False
        '
        '_cmdMain_2
        '
        Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
        Me._cmdMain_2.Location = New System.Drawing.Point(320, 80)
        Me._cmdMain_2.Name = "_cmdMain_2"
        Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_2.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_2.TabIndex = 2
        Me._cmdMain_2.Text = "Help"
        Me.ToolTip1.SetToolTip(Me._cmdMain_2, "Display help page")
        Me._cmdMain_2.UseVisualStyleBackColor = False
        '
        '_cmdMain_0
        '
        Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
        Me._cmdMain_0.Location = New System.Drawing.Point(320, 16)
        Me._cmdMain_0.Name = "_cmdMain_0"
        Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_0.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_0.TabIndex = 1
        Me._cmdMain_0.Text = "Specify"
        Me.ToolTip1.SetToolTip(Me._cmdMain_0, "Open variable specification table")
        Me._cmdMain_0.UseVisualStyleBackColor = False
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me._cmdMain_3)
        Me.fraMain.Controls.Add(Me._cboOption_2)
        Me.fraMain.Controls.Add(Me._cboOption_1)
        Me.fraMain.Controls.Add(Me._cboOption_0)
        Me.fraMain.Controls.Add(Me._cmdMain_1)
        Me.fraMain.Controls.Add(Me._cmdMain_2)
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
        Me.fraMain.Size = New System.Drawing.Size(425, 121)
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
        Me._cboOption_2.Location = New System.Drawing.Point(160, 92)
        Me._cboOption_2.Name = "_cboOption_2"
        Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_2.Size = New System.Drawing.Size(65, 21)
        Me._cboOption_2.TabIndex = 8
        Me._cboOption_2.TabStop = False
        Me._cboOption_2.Tag = "Stop_Action"
        '
        '_cboOption_1
        '
        Me._cboOption_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_1, CType(1, Short))
        Me._cboOption_1.Location = New System.Drawing.Point(160, 16)
        Me._cboOption_1.Name = "_cboOption_1"
        Me._cboOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_1.Size = New System.Drawing.Size(105, 21)
        Me._cboOption_1.TabIndex = 6
        Me._cboOption_1.TabStop = False
        Me._cboOption_1.Tag = "Unit_Location"
        '
        '_cboOption_0
        '
        Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
        Me._cboOption_0.Location = New System.Drawing.Point(160, 68)
        Me._cboOption_0.Name = "_cboOption_0"
        Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_0.Size = New System.Drawing.Size(153, 21)
        Me._cboOption_0.TabIndex = 4
        Me._cboOption_0.TabStop = False
        Me._cboOption_0.Tag = "Model_Type"
        '
        '_lblOption_2
        '
        Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
        Me._lblOption_2.Location = New System.Drawing.Point(8, 94)
        Me._lblOption_2.Name = "_lblOption_2"
        Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_2.Size = New System.Drawing.Size(145, 17)
        Me._lblOption_2.TabIndex = 9
        Me._lblOption_2.Text = "Apply Stop Action"
        '
        '_lblOption_1
        '
        Me._lblOption_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_1, CType(1, Short))
        Me._lblOption_1.Location = New System.Drawing.Point(8, 18)
        Me._lblOption_1.Name = "_lblOption_1"
        Me._lblOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_1.Size = New System.Drawing.Size(149, 17)
        Me._lblOption_1.TabIndex = 7
        Me._lblOption_1.Text = "Unit Relative Location"
        '
        '_lblOption_0
        '
        Me._lblOption_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_0, CType(0, Short))
        Me._lblOption_0.Location = New System.Drawing.Point(8, 70)
        Me._lblOption_0.Name = "_lblOption_0"
        Me._lblOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_0.Size = New System.Drawing.Size(145, 17)
        Me._lblOption_0.TabIndex = 5
        Me._lblOption_0.Text = "Model Type"
        '
        'Gas_Ramp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "Gas_Ramp"
        Me.Size = New System.Drawing.Size(437, 127)
        Me.fraMain.ResumeLayout(False)
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
