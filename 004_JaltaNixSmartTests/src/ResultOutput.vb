''' <summary>
''' Serializable holders: message text with a success flag defaulting to True, and a number shown by
''' its display text.
''' </summary>
<Serializable>
Public Class MessageResult
    Public Sub New()
    End Sub
    Public Property Text As String = ""
    Public Property Result As Boolean = True
End Class

<Serializable>
Public Class ResultOutput


    Public Property Value As Double
    Public Property Size As Integer
    Public Property Display As String
    ''' <summary>
    ''' Returns Nothing until Display is set.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Display
    End Function
End Class
