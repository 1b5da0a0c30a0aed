' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which can't be
' had here: only the members that OBROVIK calls, written from their callers.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>A string held at a fixed length: a longer value is cut, a shorter one padded with spaces.</summary>
    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal MaxChars As Integer)
            length = MaxChars
            text = New String(" "c, MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal v As String)
                text = Left(v & New String(" "c, length), length)
            End Set
        End Property
    End Class

End Namespace
