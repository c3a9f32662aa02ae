Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmNodeHandle
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Index of the clicked button: 0 means same as node 1, 1 interpolate, 2 cancel.
	''' </summary>
	Public ButtonPressed As Short
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim Index As Short = Command1.GetIndex(eventSender)
		ButtonPressed = Index
		
		' Closing ends the modal dialog; a form shown with ShowDialog is not disposed, so ButtonPressed stays readable by the caller.
		Me.Close()
	End Sub
	
	Private Sub frmNodeHandle_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Center the form
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
End Class
