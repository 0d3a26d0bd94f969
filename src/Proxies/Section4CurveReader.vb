''' <summary>
''' Returns the A2CS NurbsCurve of an Insert; Section4CurveWriter sets it.
''' </summary>
Friend NotInheritable Class Section4CurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A2CS
    End Function
End Class
