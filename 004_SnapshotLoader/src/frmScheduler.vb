''' <summary>
''' Declares a form class whose body here holds no fields, methods or event handlers.
''' </summary>
Public Class frmScheduler

End Class
