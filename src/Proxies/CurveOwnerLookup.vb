''' <summary>
''' Reads the CHp NURBS curve of a last. All eight methods return that one field whatever their
''' names suggest, so GetBottomCurve, GetOutlineCurve and GetOwner give the same object. None of
''' them searches for or computes anything.
''' </summary>
Friend NotInheritable Class CurveOwnerLookup
    Friend Shared Function Find(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function GetBottomCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function GetOutlineCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function GetOwner(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function Lookup(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
    Friend Shared Function tjg(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHp
    End Function
End Class
