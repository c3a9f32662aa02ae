<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControlBed
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pbxBed = New System.Windows.Forms.PictureBox
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pbxBed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbxBed
        '
        Me.pbxBed.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbxBed.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbxBed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pbxBed.Location = New System.Drawing.Point(19, 28)
        Me.pbxBed.Name = "pbxBed"
        Me.pbxBed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbxBed.Size = New System.Drawing.Size(65, 289)
        Me.pbxBed.TabIndex = 3
        Me.pbxBed.TabStop = False
        '
        'tmrUpdate
        '
        Me.tmrUpdate.Interval = 500
        '
        'UserControlBed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbxBed)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Name = "UserControlBed"
        Me.Size = New System.Drawing.Size(106, 346)
        CType(Me.pbxBed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbxBed As System.Windows.Forms.PictureBox
    Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
    Friend WithEvents toolTip As System.Windows.Forms.ToolTip

End Class
