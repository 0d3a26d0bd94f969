''' <summary>
''' Five small classes each read one NURBS curve from an insert: A1CS, A3CS, MlCS, MmCS and TCS in
''' class order, with no class numbered 2. Each GetCurve takes the insert and returns that
''' property's value without checking it.
''' </summary>
Friend NotInheritable Class CurveSource1
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A1CS
    End Function
End Class
Friend NotInheritable Class CurveSource3
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A3CS
    End Function
End Class
Friend NotInheritable Class CurveSource4
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
Friend NotInheritable Class CurveSource5
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
Friend NotInheritable Class CurveSource6
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
