''' <summary>
''' Four classes, ElongateCurveSource1 to ElongateCurveSource4, each return the Insert curve whose
''' number matches their own, from ElongateCurve1 to ElongateCurve4. Each passes that curve on with
''' no check for Nothing, so callers must handle an unset curve themselves.
''' </summary>
Friend NotInheritable Class ElongateCurveSource1
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.ElongateCurve1
    End Function
End Class
Friend NotInheritable Class ElongateCurveSource2
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.ElongateCurve2
    End Function
End Class
Friend NotInheritable Class ElongateCurveSource3
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.ElongateCurve3
    End Function
End Class
Friend NotInheritable Class ElongateCurveSource4
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.ElongateCurve4
    End Function
End Class
