''' <summary>
''' Declares an empty public class; it has no members and does nothing.
''' </summary>
Public Class Registration
End Class
