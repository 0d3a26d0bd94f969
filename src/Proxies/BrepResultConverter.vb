''' <summary>
''' Returns the very brep it is given, so Convert is an identity step.
''' </summary>
Friend NotInheritable Class BrepResultConverter
    Friend Shared Function Convert(ByVal piece As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return piece
    End Function
End Class
