Namespace BrariRex
''' <summary>
''' A holder of dimension ids. EditSelectedDimensions finds a dimension by the Guid properties it holds.
''' </summary>
Public Class ModelInfo
    Public Function Clone() As ModelInfo
        Return CType(MemberwiseClone(), ModelInfo)
    End Function
End Class
End Namespace
