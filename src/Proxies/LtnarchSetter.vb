''' <summary>
''' Stores the curve in the Ltnarch field of the given Insert.
''' </summary>
Friend NotInheritable Class LtnarchSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.Ltnarch = value
    End Sub
End Class
