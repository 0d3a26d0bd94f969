''' <summary>
''' Returns the CSBHeel NurbsCurve of a Bottom; Section2Writer sets it.
''' </summary>
Friend NotInheritable Class Section2Reader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBHeel
    End Function
End Class
