''' <summary>
''' Declares the ProgB4Exit class, with no members in this declaration.
''' </summary>
Public Class ProgB4Exit
End Class
