''' <summary>
''' Three readers, each returning a different curve stored on a Last: CAStl, CHlA and CLbl.
''' </summary>
Friend NotInheritable Class CurveHolder01
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CAStl
    End Function
End Class

''' <summary>
''' Unlike the other two holders, this one returns its curve typed as NurbsCurve.
''' </summary>
Friend NotInheritable Class CurveHolder02
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHlA
    End Function
End Class

Friend NotInheritable Class CurveHolder03
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLbl
    End Function
End Class
