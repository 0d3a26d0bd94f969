Friend NotInheritable Class CurveReader2
    ''' <summary>
    ''' Returns the CLbcxz NURBS curve stored on the given insert.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.CLbcxz
    End Function
End Class
