' Stand-in of the CAD's API: the application that hands its documents to the add-in.
Public Class RootProCADApplication
    Public ReadOnly Property Documents As New DocumentCollection()
End Class
