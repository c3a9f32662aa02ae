#Region "Imports statements"

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinDataSource

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Drawing.ToolboxBitmap(GetType(Gas_Layer), "Gas_Layer.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.Gas_Layer")> _
Partial Public Class Gas_Layer
    Inherits UserControlBase

    'Required by the Windows Form Designer

    Public ToolTip1 As ToolTip

#Region "Private Variables"

    Public cdgMainOpen As OpenFileDialog
    Public cdgMainSave As SaveFileDialog
    Public cdgMainFont As FontDialog
    Public cdgMainColor As ColorDialog
    Public cdgMainPrint As PrintDialog
    Const strHelpFile As String = "adsref"
    Dim lLastID As Integer
    ' Set while a node or particle count change is being applied, so a second Enter does not start another.
    Dim viewing As Boolean

#End Region
End Class
