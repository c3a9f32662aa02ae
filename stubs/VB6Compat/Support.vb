' Stand-in for the helpers of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which Mono lacks: fixed-length strings, twips conversions and GetItemString.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>A string that always holds exactly its length in characters, padded with spaces or cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal MaxChars As Integer)
            Me.New(MaxChars, "")
        End Sub

        Public Sub New(ByVal MaxChars As Integer, ByVal initialValue As String)
            length = MaxChars
            Value = initialValue
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                text = If(v.Length >= length, v.Substring(0, length), v.PadRight(length))
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

    Public Module Support
        Private Const TwipsPerInch As Single = 1440.0F

        Public Function GetItemString(ByVal lst As ComboBox, ByVal index As Integer) As String
            Return lst.GetItemText(lst.Items(index))
        End Function

        Public Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x * DpiX() / TwipsPerInch
        End Function

        Public Function TwipsToPixelsY(ByVal y As Double) As Double
            Return y * DpiY() / TwipsPerInch
        End Function

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerInch / DpiX()
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * TwipsPerInch / DpiY()
        End Function

        Private Function DpiX() As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiX
            End Using
        End Function

        Private Function DpiY() As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiY
            End Using
        End Function
    End Module

End Namespace
