''' <summary>
''' Declares a form class that adds no fields, handlers or logic here.
''' </summary>
Public Class frmMessageSignLabel

End Class
