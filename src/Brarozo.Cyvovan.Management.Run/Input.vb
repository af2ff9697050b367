''' <summary>
''' Declares an empty type with no members, state or behaviour.
''' </summary>
Public Class Input

End Class
