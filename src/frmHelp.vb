''' <summary>
''' Declares the form class, which adds no fields, handlers or methods of its own.
''' </summary>
Public Class frmHelp

End Class
