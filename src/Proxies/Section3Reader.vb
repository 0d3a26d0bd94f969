''' <summary>
''' Returns the CSBArch NurbsCurve of a Bottom; Section3Writer sets it.
''' </summary>
Friend NotInheritable Class Section3Reader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBArch
    End Function
End Class
