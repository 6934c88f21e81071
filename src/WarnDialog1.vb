''' <summary>
''' Declares the warning form class, which adds no members or handlers of its own.
''' </summary>
Public Class WarnDialog1

End Class
