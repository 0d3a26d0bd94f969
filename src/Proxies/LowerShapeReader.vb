''' <summary>
''' Returns the BLIA Brep of the given Last, which LowerShapeWriter sets.
''' </summary>
Friend NotInheritable Class LowerShapeReader
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BLIA
    End Function
End Class
