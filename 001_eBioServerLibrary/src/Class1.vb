''' <summary>
''' Empty public class with no members or behaviour of its own.
''' </summary>
Public Class Class1

End Class
