''' <summary>
''' Declares an empty public class with no members, state or behaviour of its own.
''' </summary>
Public Class Conditions
End Class
