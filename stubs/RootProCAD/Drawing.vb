' Stand-in of the CAD's API: a drawing of a document, and the sheet frame (Paper) among them.
Public Class Drawing
    Public Property Printable As Boolean = True
End Class

Public Class Paper
    Inherits Drawing
End Class
