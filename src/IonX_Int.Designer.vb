<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class IonX_Int
    Inherits SYBEREN.UserControlBase

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            Call UserControl_Terminate()
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _cmdMain_0 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdMain_1 As System.Windows.Forms.Button
    Friend WithEvents fraMain As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMain As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdMain_0 = New System.Windows.Forms.Button()
        Me._cmdMain_2 = New System.Windows.Forms.Button()
        Me._cmdMain_3 = New System.Windows.Forms.Button()
        Me._cmdMain_1 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.GroupBox()
        Me.cmdMain = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.fraMain.SuspendLayout()
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdMain_0
        '
        Me._cmdMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.SetIndex(Me._cmdMain_0, CType(0, Short))
        Me._cmdMain_0.Location = New System.Drawing.Point(8, 16)
        Me._cmdMain_0.Name = "_cmdMain_0"
        Me._cmdMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMain_0.Size = New System.Drawing.Size(137, 25)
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
        Me.fraMain.Controls.Add(Me._cmdMain_0)
        Me.fraMain.Controls.Add(Me._cmdMain_2)
        Me.fraMain.Controls.Add(Me._cmdMain_3)
        Me.fraMain.Controls.Add(Me._cmdMain_1)
        Me.fraMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMain.Location = New System.Drawing.Point(6, 0)
        Me.fraMain.Margin = New System.Windows.Forms.Padding(0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(265, 113)
        Me.fraMain.TabIndex = 0
        Me.fraMain.TabStop = False
        '
        'IonX_Int
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fraMain)
        Me.Name = "IonX_Int"
        Me.Size = New System.Drawing.Size(277, 119)
        Me.fraMain.ResumeLayout(False)
        CType(Me.cmdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
