Namespace BrariRex
''' <summary>
''' A holder of dimension ids. EditSelectedDimensions finds a dimension by the Guid properties it holds.
''' </summary>
Public Class ItemInfo
    Public Function Clone() As ItemInfo
        Return CType(MemberwiseClone(), ItemInfo)
    End Function
End Class
End Namespace
