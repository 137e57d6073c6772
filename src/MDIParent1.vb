''' <summary>
''' Declares the MDIParent1 form class, whose body here adds no members.
''' </summary>
Public Class MDIParent1

End Class
