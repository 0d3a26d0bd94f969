Namespace BrariRex
''' <summary>
''' A holder of dimension ids. EditSelectedDimensions finds a dimension by the Guid properties it holds.
''' </summary>
Public Class ProjectInfo
    Public Function Clone() As ProjectInfo
        Return CType(MemberwiseClone(), ProjectInfo)
    End Function
End Class
End Namespace
