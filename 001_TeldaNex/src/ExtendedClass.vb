''' <summary>
''' Declares a public class whose body is empty, adding no members in this declaration.
''' </summary>
Public Class ExtendedClass
End Class
