' Stand-in of the CAD's API: the documents open in the CAD.
Public Class DocumentCollection
    Inherits System.Collections.ObjectModel.Collection(Of Document)

    ''' <summary>Opens a drawing file; Nothing when no such file exists.</summary>
    Public Function Open(ByVal path As String) As Document
        If Not System.IO.File.Exists(path) Then Return Nothing
        Dim document As New Document(Me, System.IO.Path.GetFullPath(path))
        Add(document)
        Return document
    End Function
End Class
