Option Strict On
Option Explicit On

Imports RootPro.RootProCAD

''' <summary>
''' The add-in's entry class: the CAD creates it and hands it its application.
''' </summary>
Public Class AddIn

    Public Sub Run(ByVal app As RootProCADApplication)
        Using form As New Form1(app)
            form.ShowDialog()
        End Using
    End Sub

End Class
