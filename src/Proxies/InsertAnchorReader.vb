''' <summary>
''' Returns the insert's BallLine NurbsCurve; passing Nothing for the insert raises a
''' NullReferenceException.
''' </summary>
Friend NotInheritable Class InsertAnchorReader
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.BallLine
    End Function
End Class
