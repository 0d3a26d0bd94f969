''' <summary>
''' Returns the CSBInstep NurbsCurve of a Bottom; Section4Writer sets it.
''' </summary>
Friend NotInheritable Class Section4Reader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBInstep
    End Function
End Class
