''' <summary>
''' Declares no fields, methods or other members, so instances hold no state.
''' </summary>
Public Class Langue

End Class
