''' <summary>
''' Stores the Brep in the BottomSideWall field of the given Bottom.
''' </summary>
Friend NotInheritable Class LowerPartWriter
    Friend Shared Sub SetLowerPart(b As Bottom, value As Rhino.Geometry.Brep)
        b.BottomSideWall = value
    End Sub
End Class
