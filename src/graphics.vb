''' <summary>
''' Declares an empty public class that holds no fields, methods or behavior.
''' </summary>
Public Class graphics

End Class
