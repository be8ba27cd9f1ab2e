''' <summary>
''' Holds no code of its own: the window that lists book details.
''' </summary>
Public Class frmInfo

End Class
