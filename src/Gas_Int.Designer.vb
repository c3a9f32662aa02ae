<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Drawing.ToolboxBitmap(GetType(SYBEREN.Gas_Int), "Gas_Int.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Int")> _
Partial Class Gas_Int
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
    Friend WithEvents _cboOpt_1 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOpt_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _cmdMain_4 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
    Friend WithEvents _lblOpt_1 As System.Windows.Forms.Label
    Friend WithEvents _lblOpt_0 As System.Windows.Forms.Label
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cboOpt As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Friend WithEvents lblOpt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdMain_4 = New System.Windows.Forms.Button()
        Me._cmdMain_0 = New System.Windows.Forms.Button()
        Me._cmdMain_2 = New System.Windows.Forms.Button()
        Me._cmdMain_3 = New System.Windows.Forms.Button()
        Me._cmdMain_1 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me._cboOpt_1 = New System.Windows.Forms.ComboBox()
        Me._cboOpt_0 = New System.Windows.Forms.ComboBox()
        Me._lblOpt_1 = New System.Windows.Forms.Label()
        Me._lblOpt_0 = New System.Windows.Forms.Label()
        Me.cboOpt = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblOpt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraMain.SuspendLayout()
        CType(Me.cboOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdMain_4
        '
        Me._cmdMain_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me._cmdMain_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_4, CType(4, Short))
        Me._cmdMain_4.Location = New System.Drawing.Point(8, 112)
        Me._cmdMain_4.Name = "_cmdMain_4"
        Me._cmdMain_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_4.Size = New System.Drawing.Size(141, 25)
        Me._cmdMain_4.TabIndex = 5
        Me._cmdMain_4.Text = "Estimate Notional Volume"
        Me.ToolTip1.SetToolTip(Me._cmdMain_4, "Estimate notional volume")
        Me._cmdMain_4.UseVisualStyleBackColor = False
        '
        '_cmdMain_0
        '
        Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
        Me._cmdMain_0.Location = New System.Drawing.Point(8, 80)
        Me._cmdMain_0.Name = "_cmdMain_0"
        Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_0.Size = New System.Drawing.Size(141, 25)
        Me._cmdMain_0.TabIndex = 4
        Me._cmdMain_0.Text = "Define Interactions"
        Me.ToolTip1.SetToolTip(Me._cmdMain_0, "Define interacting step through cycle organizer")
        Me._cmdMain_0.UseVisualStyleBackColor = False
        '
        '_cmdMain_2
        '
        Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
        Me._cmdMain_2.Location = New System.Drawing.Point(160, 48)
        Me._cmdMain_2.Name = "_cmdMain_2"
        Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_2.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_2.TabIndex = 3
        Me._cmdMain_2.Text = "Results"
        Me.ToolTip1.SetToolTip(Me._cmdMain_2, "Open results table")
        Me._cmdMain_2.UseVisualStyleBackColor = False
        '
        '_cmdMain_3
        '
        Me._cmdMain_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_3, CType(3, Short))
        Me._cmdMain_3.Location = New System.Drawing.Point(160, 80)
        Me._cmdMain_3.Name = "_cmdMain_3"
        Me._cmdMain_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_3.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_3.TabIndex = 2
        Me._cmdMain_3.Text = "Help"
        Me.ToolTip1.SetToolTip(Me._cmdMain_3, "Open help page")
        Me._cmdMain_3.UseVisualStyleBackColor = False
        '
        '_cmdMain_1
        '
        Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
        Me._cmdMain_1.Location = New System.Drawing.Point(160, 16)
        Me._cmdMain_1.Name = "_cmdMain_1"
        Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_1.TabIndex = 1
        Me._cmdMain_1.Text = "Specify"
        Me.ToolTip1.SetToolTip(Me._cmdMain_1, "Open variable specification table")
        Me._cmdMain_1.UseVisualStyleBackColor = False
        '
        'fraMain
        '
        Me.fraMain.BackColor = System.Drawing.SystemColors.Control
        Me.fraMain.Controls.Add(Me._cboOpt_1)
        Me.fraMain.Controls.Add(Me._cboOpt_0)
        Me.fraMain.Controls.Add(Me._cmdMain_4)
        Me.fraMain.Controls.Add(Me._cmdMain_0)
        Me.fraMain.Controls.Add(Me._cmdMain_2)
        Me.fraMain.Controls.Add(Me._cmdMain_3)
        Me.fraMain.Controls.Add(Me._cmdMain_1)
        Me.fraMain.Controls.Add(Me._lblOpt_1)
        Me.fraMain.Controls.Add(Me._lblOpt_0)
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(6, 0)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(265, 149)
        Me.fraMain.TabIndex = 0
        Me.fraMain.TabStop = False
        '
        '_cboOpt_1
        '
        Me._cboOpt_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboOpt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOpt_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOpt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOpt.SetIndex(Me._cboOpt_1, CType(1, Short))
        Me._cboOpt_1.Items.AddRange(New Object() {"True", "False"})
        Me._cboOpt_1.Location = New System.Drawing.Point(96, 50)
        Me._cboOpt_1.Name = "_cboOpt_1"
        Me._cboOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOpt_1.Size = New System.Drawing.Size(53, 21)
        Me._cboOpt_1.TabIndex = 9
        Me._cboOpt_1.TabStop = False
        Me._cboOpt_1.Tag = "FIFO_Interaction"
        '
        '_cboOpt_0
        '
        Me._cboOpt_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboOpt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOpt_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOpt_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOpt.SetIndex(Me._cboOpt_0, CType(0, Short))
        Me._cboOpt_0.Items.AddRange(New Object() {"v10x", "v6x", "Ramps"})
        Me._cboOpt_0.Location = New System.Drawing.Point(96, 18)
        Me._cboOpt_0.Name = "_cboOpt_0"
        Me._cboOpt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOpt_0.Size = New System.Drawing.Size(53, 21)
        Me._cboOpt_0.TabIndex = 7
        Me._cboOpt_0.TabStop = False
        Me._cboOpt_0.Tag = "Delay_Behaviour"
        '
        '_lblOpt_1
        '
        Me._lblOpt_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblOpt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOpt_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpt.SetIndex(Me._lblOpt_1, CType(1, Short))
        Me._lblOpt_1.Location = New System.Drawing.Point(8, 54)
        Me._lblOpt_1.Name = "_lblOpt_1"
        Me._lblOpt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOpt_1.Size = New System.Drawing.Size(119, 13)
        Me._lblOpt_1.TabIndex = 8
        Me._lblOpt_1.Text = "FIFO Profile"
        '
        '_lblOpt_0
        '
        Me._lblOpt_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblOpt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOpt_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpt.SetIndex(Me._lblOpt_0, CType(0, Short))
        Me._lblOpt_0.Location = New System.Drawing.Point(8, 22)
        Me._lblOpt_0.Name = "_lblOpt_0"
        Me._lblOpt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOpt_0.Size = New System.Drawing.Size(119, 13)
        Me._lblOpt_0.TabIndex = 6
        Me._lblOpt_0.Text = "Delay Behaviour"
        '
        'Gas_Int
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "Gas_Int"
        Me.Size = New System.Drawing.Size(277, 155)
        Me.fraMain.ResumeLayout(False)
        CType(Me.cboOpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
