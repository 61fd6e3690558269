' Stand-in of the CAD's API: a document's print settings.
Public Class PrintSettings
    ''' <summary>The RawKind of a paper.</summary>
    Public Property PaperSizeKind As Integer
    Public Property PrintBlackAndWhite As Boolean
    Public Property Landscape As Boolean
    Public Property ScaleMode As PrintScaleMode = PrintScaleMode.Auto
    ''' <summary>A factor: 1.5 for 150 %.</summary>
    Public Property Scale As Double = 1.0
End Class

Public Enum PrintScaleMode
    Auto
    Manual
End Enum
