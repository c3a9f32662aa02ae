Option Compare Text

''' <summary>
''' The configure form of an ion-exchange material connection: Gas_Connect's, with the
''' ion-exchange blocks as the ones whose model types the stream takes.
''' </summary>
<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Connect")> Public Class IonX_Connect
	Inherits Gas_Connect
	
	Protected Overrides ReadOnly Property PhaseIndex() As String
		Get
			PhaseIndex = sIonIndex
		End Get
	End Property
	
End Class
