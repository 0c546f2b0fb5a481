''' <summary>
''' Declares the ports form class, adding no members or event handlers in this declaration.
''' </summary>
Public Class Form_Ports

End Class
