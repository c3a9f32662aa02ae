<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gas_Buffer
    Inherits UserControlBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _cboOption_4 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_3 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_4 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _lblOption_4 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_3 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_2 As System.Windows.Forms.Label
    Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cboOption As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents lblOption As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdMain_2 = New System.Windows.Forms.Button()
        Me._cmdMain_3 = New System.Windows.Forms.Button()
        Me._cmdMain_4 = New System.Windows.Forms.Button()
        Me._cmdMain_1 = New System.Windows.Forms.Button()
        Me._cmdMain_0 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me._cboOption_4 = New System.Windows.Forms.ComboBox()
        Me._cboOption_3 = New System.Windows.Forms.ComboBox()
        Me._cboOption_2 = New System.Windows.Forms.ComboBox()
        Me._cboOption_0 = New System.Windows.Forms.ComboBox()
        Me._lblOption_4 = New System.Windows.Forms.Label()
        Me._lblOption_3 = New System.Windows.Forms.Label()
        Me._lblOption_2 = New System.Windows.Forms.Label()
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
        '_cmdMain_2
        '
        Me._cmdMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_2, CType(2, Short))
        Me._cmdMain_2.Location = New System.Drawing.Point(332, 80)
        Me._cmdMain_2.Name = "_cmdMain_2"
        Me._cmdMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_2.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_2.TabIndex = 5
        Me._cmdMain_2.Text = "Initialize"
        Me.ToolTip1.SetToolTip(Me._cmdMain_2, "Launch initialize script")
        Me._cmdMain_2.UseVisualStyleBackColor = False
        '
        '_cmdMain_3
        '
        Me._cmdMain_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_3, CType(3, Short))
        Me._cmdMain_3.Location = New System.Drawing.Point(332, 112)
        Me._cmdMain_3.Name = "_cmdMain_3"
        Me._cmdMain_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_3.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_3.TabIndex = 4
        Me._cmdMain_3.Text = "Results"
        Me.ToolTip1.SetToolTip(Me._cmdMain_3, "Display results table")
        Me._cmdMain_3.UseVisualStyleBackColor = False
        '
        '_cmdMain_4
        '
        Me._cmdMain_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_4, CType(4, Short))
        Me._cmdMain_4.Location = New System.Drawing.Point(332, 144)
        Me._cmdMain_4.Name = "_cmdMain_4"
        Me._cmdMain_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_4.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_4.TabIndex = 3
        Me._cmdMain_4.Text = "Help"
        Me.ToolTip1.SetToolTip(Me._cmdMain_4, "Open help page")
        Me._cmdMain_4.UseVisualStyleBackColor = False
        '
        '_cmdMain_1
        '
        Me._cmdMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_1, CType(1, Short))
        Me._cmdMain_1.Location = New System.Drawing.Point(332, 48)
        Me._cmdMain_1.Name = "_cmdMain_1"
        Me._cmdMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_1.Size = New System.Drawing.Size(97, 25)
        Me._cmdMain_1.TabIndex = 2
        Me._cmdMain_1.Text = "Presets/Initials"
        Me.ToolTip1.SetToolTip(Me._cmdMain_1, "Open preset/initial value table")
        Me._cmdMain_1.UseVisualStyleBackColor = False
        '
        '_cmdMain_0
        '
        Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
        Me._cmdMain_0.Location = New System.Drawing.Point(332, 16)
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
        Me.fraMain.Controls.Add(Me._cboOption_4)
        Me.fraMain.Controls.Add(Me._cboOption_3)
        Me.fraMain.Controls.Add(Me._cboOption_2)
        Me.fraMain.Controls.Add(Me._cboOption_0)
        Me.fraMain.Controls.Add(Me._cmdMain_2)
        Me.fraMain.Controls.Add(Me._cmdMain_3)
        Me.fraMain.Controls.Add(Me._cmdMain_4)
        Me.fraMain.Controls.Add(Me._cmdMain_1)
        Me.fraMain.Controls.Add(Me._cmdMain_0)
        Me.fraMain.Controls.Add(Me._lblOption_4)
        Me.fraMain.Controls.Add(Me._lblOption_3)
        Me.fraMain.Controls.Add(Me._lblOption_2)
        Me.fraMain.Controls.Add(Me._lblOption_0)
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(6, 0)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(441, 177)
        Me.fraMain.TabIndex = 0
        Me.fraMain.TabStop = False
        '
        '_cboOption_4
        '
        Me._cboOption_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_4, CType(4, Short))
        Me._cboOption_4.Location = New System.Drawing.Point(140, 40)
        Me._cboOption_4.Name = "_cboOption_4"
        Me._cboOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_4.Size = New System.Drawing.Size(105, 21)
        Me._cboOption_4.TabIndex = 12
        Me._cboOption_4.TabStop = False
        Me._cboOption_4.Tag = "Include_Compression"
        '
        '_cboOption_3
        '
        Me._cboOption_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_3, CType(3, Short))
        Me._cboOption_3.Location = New System.Drawing.Point(140, 88)
        Me._cboOption_3.Name = "_cboOption_3"
        Me._cboOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_3.Size = New System.Drawing.Size(105, 21)
        Me._cboOption_3.TabIndex = 8
        Me._cboOption_3.TabStop = False
        Me._cboOption_3.Tag = "Shape"
        '
        '_cboOption_2
        '
        Me._cboOption_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_2, CType(2, Short))
        Me._cboOption_2.Location = New System.Drawing.Point(140, 64)
        Me._cboOption_2.Name = "_cboOption_2"
        Me._cboOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_2.Size = New System.Drawing.Size(105, 21)
        Me._cboOption_2.TabIndex = 7
        Me._cboOption_2.TabStop = False
        Me._cboOption_2.Tag = "Heat_Effect"
        '
        '_cboOption_0
        '
        Me._cboOption_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboOption_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboOption_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOption.SetIndex(Me._cboOption_0, CType(0, Short))
        Me._cboOption_0.Location = New System.Drawing.Point(140, 16)
        Me._cboOption_0.Name = "_cboOption_0"
        Me._cboOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboOption_0.Size = New System.Drawing.Size(185, 21)
        Me._cboOption_0.TabIndex = 6
        Me._cboOption_0.TabStop = False
        Me._cboOption_0.Tag = "Model_Type"
        '
        '_lblOption_4
        '
        Me._lblOption_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_4, CType(4, Short))
        Me._lblOption_4.Location = New System.Drawing.Point(8, 42)
        Me._lblOption_4.Name = "_lblOption_4"
        Me._lblOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_4.Size = New System.Drawing.Size(141, 17)
        Me._lblOption_4.TabIndex = 13
        Me._lblOption_4.Text = "Include Compression Term"
        '
        '_lblOption_3
        '
        Me._lblOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_3, CType(3, Short))
        Me._lblOption_3.Location = New System.Drawing.Point(8, 90)
        Me._lblOption_3.Name = "_lblOption_3"
        Me._lblOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_3.Size = New System.Drawing.Size(126, 17)
        Me._lblOption_3.TabIndex = 11
        Me._lblOption_3.Text = "Shape Assumption"
        '
        '_lblOption_2
        '
        Me._lblOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.SetIndex(Me._lblOption_2, CType(2, Short))
        Me._lblOption_2.Location = New System.Drawing.Point(8, 66)
        Me._lblOption_2.Name = "_lblOption_2"
        Me._lblOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblOption_2.Size = New System.Drawing.Size(126, 17)
        Me._lblOption_2.TabIndex = 10
        Me._lblOption_2.Text = "Heat Effect Assumption"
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
        Me._lblOption_0.Size = New System.Drawing.Size(126, 17)
        Me._lblOption_0.TabIndex = 9
        Me._lblOption_0.Text = "Model Type"
        '
        'Gas_Buffer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "Gas_Buffer"
        Me.Size = New System.Drawing.Size(453, 183)
        Me.fraMain.ResumeLayout(False)
        CType(Me.cboOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
