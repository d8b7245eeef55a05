''' <summary>
''' Declares the frmNormExit class, with no members in this declaration.
''' </summary>
Public Class frmNormExit
End Class
