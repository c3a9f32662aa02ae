<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNodeHandle
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _Command1_2 As System.Windows.Forms.Button
    Public WithEvents _Command1_1 As System.Windows.Forms.Button
    Public WithEvents _Command1_0 As System.Windows.Forms.Button
    Public WithEvents _lblMain_4 As System.Windows.Forms.Label
    Public WithEvents _lblMain_3 As System.Windows.Forms.Label
    Public WithEvents _lblMain_2 As System.Windows.Forms.Label
    Public WithEvents _lblMain_1 As System.Windows.Forms.Label
    Public WithEvents _lblMain_0 As System.Windows.Forms.Label
    Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents lblMain As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNodeHandle))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Command1_2 = New System.Windows.Forms.Button()
        Me._Command1_1 = New System.Windows.Forms.Button()
        Me._Command1_0 = New System.Windows.Forms.Button()
        Me._lblMain_4 = New System.Windows.Forms.Label()
        Me._lblMain_3 = New System.Windows.Forms.Label()
        Me._lblMain_2 = New System.Windows.Forms.Label()
        Me._lblMain_1 = New System.Windows.Forms.Label()
        Me._lblMain_0 = New System.Windows.Forms.Label()
        Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblMain = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Command1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        '_Command1_2
        '
        Me._Command1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me._Command1_2, CType(2,Short))
        Me._Command1_2.Location = New System.Drawing.Point(212, 112)
        Me._Command1_2.Name = "_Command1_2"
        Me._Command1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command1_2.Size = New System.Drawing.Size(93, 25)
        Me._Command1_2.TabIndex = 2
        Me._Command1_2.Text = "Cancel"
        Me._Command1_2.UseVisualStyleBackColor = false
        '
        '_Command1_1
        '
        Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me._Command1_1, CType(1,Short))
        Me._Command1_1.Location = New System.Drawing.Point(110, 112)
        Me._Command1_1.Name = "_Command1_1"
        Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command1_1.Size = New System.Drawing.Size(93, 25)
        Me._Command1_1.TabIndex = 0
        Me._Command1_1.Text = "Interpolate"
        Me._Command1_1.UseVisualStyleBackColor = false
        '
        '_Command1_0
        '
        Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Command1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!)
        Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.SetIndex(Me._Command1_0, CType(0,Short))
        Me._Command1_0.Location = New System.Drawing.Point(8, 112)
        Me._Command1_0.Name = "_Command1_0"
        Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Command1_0.Size = New System.Drawing.Size(93, 25)
        Me._Command1_0.TabIndex = 1
        Me._Command1_0.Text = "Same as node 1"
        Me._Command1_0.UseVisualStyleBackColor = false
        '
        '_lblMain_4
        '
        Me._lblMain_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMain.SetIndex(Me._lblMain_4, CType(4,Short))
        Me._lblMain_4.Location = New System.Drawing.Point(24, 84)
        Me._lblMain_4.Name = "_lblMain_4"
        Me._lblMain_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_4.Size = New System.Drawing.Size(290, 17)
        Me._lblMain_4.TabIndex = 7
        Me._lblMain_4.Text = "(for when a snapshot was used to initialize the problem)"
        '
        '_lblMain_3
        '
        Me._lblMain_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMain.SetIndex(Me._lblMain_3, CType(3,Short))
        Me._lblMain_3.Location = New System.Drawing.Point(24, 44)
        Me._lblMain_3.Name = "_lblMain_3"
        Me._lblMain_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_3.Size = New System.Drawing.Size(281, 17)
        Me._lblMain_3.TabIndex = 6
        Me._lblMain_3.Text = "(for newly specified problems)"
        '
        '_lblMain_2
        '
        Me._lblMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMain.SetIndex(Me._lblMain_2, CType(2,Short))
        Me._lblMain_2.Location = New System.Drawing.Point(12, 68)
        Me._lblMain_2.Name = "_lblMain_2"
        Me._lblMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_2.Size = New System.Drawing.Size(302, 17)
        Me._lblMain_2.TabIndex = 5
        Me._lblMain_2.Text = "- Interpolate for nodes from the current values"
        '
        '_lblMain_1
        '
        Me._lblMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMain.SetIndex(Me._lblMain_1, CType(1,Short))
        Me._lblMain_1.Location = New System.Drawing.Point(12, 28)
        Me._lblMain_1.Name = "_lblMain_1"
        Me._lblMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_1.Size = New System.Drawing.Size(302, 17)
        Me._lblMain_1.TabIndex = 4
        Me._lblMain_1.Text = "- Set all nodes to the same value as node 1"
        '
        '_lblMain_0
        '
        Me._lblMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMain.SetIndex(Me._lblMain_0, CType(0,Short))
        Me._lblMain_0.Location = New System.Drawing.Point(8, 8)
        Me._lblMain_0.Name = "_lblMain_0"
        Me._lblMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_0.Size = New System.Drawing.Size(295, 17)
        Me._lblMain_0.TabIndex = 3
        Me._lblMain_0.Text = "How do you want to handle  node initial values?"
        '
        'frmNodeHandle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = true
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(315, 149)
        Me.ControlBox = false
        Me.Controls.Add(Me._Command1_2)
        Me.Controls.Add(Me._Command1_1)
        Me.Controls.Add(Me._Command1_0)
        Me.Controls.Add(Me._lblMain_4)
        Me.Controls.Add(Me._lblMain_3)
        Me.Controls.Add(Me._lblMain_2)
        Me.Controls.Add(Me._lblMain_1)
        Me.Controls.Add(Me._lblMain_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmNodeHandle"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = false
        Me.Text = "Node Handling"
        CType(Me.Command1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
#End Region 
End Class
