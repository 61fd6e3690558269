' Stand-in of the CAD: it opens each drawing file named on its command line, as documents that
' the user already has open, then creates the add-in's entry class and hands it the application.
Imports RootPro.RootProCAD

Module Host
    <STAThread>
    Sub Main(ByVal args As String())
        Dim app As New RootProCADApplication()
        For Each path As String In args
            app.Documents.Open(path)
        Next
        Call New RCAddInMultiPrintVB.AddIn().Run(app)
    End Sub
End Module
