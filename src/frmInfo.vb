''' <summary>
''' Declares the frmInfo form class, which has no members of its own.
''' </summary>
Public Class frmInfo

End Class
