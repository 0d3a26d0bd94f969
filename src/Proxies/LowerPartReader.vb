''' <summary>
''' Returns the BottomSideWall Brep of the given Bottom, the field that LowerPartWriter sets.
''' </summary>
Friend NotInheritable Class LowerPartReader
    Friend Shared Function GetLowerPart(b As Bottom) As Rhino.Geometry.Brep
        Return b.BottomSideWall
    End Function
End Class
