''' <summary>
''' Returns the CSBHeelBack NurbsCurve of a Bottom; Section1Writer sets it.
''' </summary>
Friend NotInheritable Class Section1Reader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBHeelBack
    End Function
End Class
