''' <summary>
''' Declares the window class the help menu item opens; it adds no members here.
''' </summary>
Public Class Zhelp

End Class
