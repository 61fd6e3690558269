' Stand-in of the CAD's API: a drawing file read as plain text, one drawing a non-empty line.
' A line whose first word is "Paper" is a sheet frame, any other a plain drawing; a second word
' "NoPrint" makes that drawing not printable.
Public Class Document
    Private ReadOnly owner As DocumentCollection

    Public ReadOnly Property FullName As String
    Public ReadOnly Property PrintSettings As New PrintSettings()
    Public ReadOnly Property Drawings As New List(Of Drawing)
    Public Property CurrentDrawing As Drawing

    Friend Sub New(ByVal owner As DocumentCollection, ByVal fullName As String)
        Me.owner = owner
        Me.FullName = fullName
        For Each line As String In System.IO.File.ReadAllLines(fullName)
            Dim words As String() = line.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
            If words.Length = 0 Then Continue For
            Dim dwg As Drawing = If(words(0) = "Paper", New Paper(), New Drawing())
            dwg.Printable = Not (words.Length > 1 AndAlso words(1) = "NoPrint")
            Drawings.Add(dwg)
        Next
    End Sub

    ''' <summary>The CAD's renderer is not rebuilt: this writes one line telling what it was asked to print.</summary>
    Public Sub PrintOut(ByVal printerName As String, ByVal copies As Integer)
        Console.WriteLine(String.Format(Globalization.CultureInfo.InvariantCulture,
            "PrintOut {0} drawing={1} printer={2} copies={3} paper={4} mono={5} landscape={6} scaleMode={7} scale={8}",
            FullName, Drawings.IndexOf(CurrentDrawing), printerName, copies, PrintSettings.PaperSizeKind,
            PrintSettings.PrintBlackAndWhite, PrintSettings.Landscape, PrintSettings.ScaleMode, PrintSettings.Scale))
    End Sub

    Public Sub Close()
        owner.Remove(Me)
    End Sub
End Class
