Partial Class Gas_Layer
	Inherits UserControlBase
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
	''' <summary>
	''' FixedLengthString keeps a set length, padding shorter values with spaces and cutting longer
	''' ones, so code that reads strPhase may need to trim it first.
	''' </summary>
	Private strPhase As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(10, "gas")
	Friend WithEvents _cmdButtons_7 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_6 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_5 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_4 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_3 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_2 As System.Windows.Forms.Button
	Friend WithEvents _cmdButtons_1 As System.Windows.Forms.Button
	Friend WithEvents _cboOption_0 As System.Windows.Forms.ComboBox
	Friend WithEvents _txtOption_1 As System.Windows.Forms.TextBox
	Friend WithEvents _cboOption_28 As System.Windows.Forms.ComboBox
	Friend WithEvents _txtOption_29 As System.Windows.Forms.TextBox
	Friend WithEvents _lblOption_0 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_1 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_28 As System.Windows.Forms.Label
	Friend WithEvents _lblOption_29 As System.Windows.Forms.Label
	Friend WithEvents _fraOption_0 As System.Windows.Forms.GroupBox
	Friend WithEvents _fraTab_0 As System.Windows.Forms.GroupBox
	Friend WithEvents _stbOption_TabPage0 As TabPage
	Friend WithEvents _cboOption_4 As ComboBox
	Friend WithEvents _cboOption_3 As ComboBox
	Friend WithEvents _cboOption_30 As ComboBox
	Friend WithEvents _lblOption_4 As Label
	Friend WithEvents _lblOption_3 As Label
	Friend WithEvents _lblOption_30 As Label
	Friend WithEvents _fraTab_1 As GroupBox
	Friend WithEvents _stbOption_TabPage1 As TabPage
	Friend WithEvents _cboOption_10 As ComboBox
	Friend WithEvents _cboOption_9 As ComboBox
	Friend WithEvents _cboOption_8 As ComboBox
	Friend WithEvents _lblOption_10 As Label
	Friend WithEvents _lblOption_9 As Label
	Friend WithEvents _lblOption_8 As Label
	Friend WithEvents _fraOption_2 As GroupBox
	Friend WithEvents _cboOption_7 As ComboBox
	Friend WithEvents _cboOption_6 As ComboBox
	Friend WithEvents _cboOption_31 As ComboBox
	Friend WithEvents _lblOption_7 As Label
	Friend WithEvents _lblOption_6 As Label
	Friend WithEvents _lblOption_31 As Label
	Friend WithEvents _fraOption_1 As GroupBox
	Friend WithEvents _cboOption_5 As ComboBox
	Friend WithEvents _cboOption_33 As ComboBox
	Friend WithEvents _txtOption_32 As TextBox
	Friend WithEvents _lblOption_32 As Label
	Friend WithEvents _lblOption_33 As Label
	Friend WithEvents _fraOption_3 As GroupBox
	Friend WithEvents _lblOption_5 As Label
	Friend WithEvents _fraTab_2 As GroupBox
	Friend WithEvents _stbOption_TabPage2 As TabPage
	Friend WithEvents _cboOption_12 As ComboBox
	Friend WithEvents _cboOption_11 As ComboBox
	Friend WithEvents cmdIsoData As Button
	Friend WithEvents _cboOption_35 As ComboBox
	Friend WithEvents _cboOption_34 As ComboBox
	Friend WithEvents _lblOption_12 As Label
	Friend WithEvents _lblOption_11 As Label
	Friend WithEvents _lblOption_35 As Label
	Friend WithEvents _lblOption_34 As Label
	Friend WithEvents _fraTab_3 As GroupBox
	Friend WithEvents _stbOption_TabPage3 As TabPage
	Friend WithEvents _cboOption_14 As ComboBox
	Friend WithEvents _cboOption_17 As ComboBox
#End Region
End Class
