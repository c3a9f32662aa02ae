Option Compare Text

''' <summary>
''' The configure form of a liquid material connection: Gas_Connect's, with the liquid blocks as
''' the ones whose model types the stream takes.
''' </summary>
<System.Runtime.InteropServices.ProgId("SYBEREN380.Liq_Connect")> Public Class Liq_Connect
	Inherits Gas_Connect
	
	Protected Overrides ReadOnly Property PhaseIndex() As String
		Get
			PhaseIndex = sLiqIndex
		End Get
	End Property
	
End Class
