''' <summary>
''' Reads three separate guide curves, each returned unchanged: CIG from a Last,
''' HeelFrontProfileLine from a Bottom, and Spine from an Insert.
''' </summary>
Friend NotInheritable Class GuideCurveReader
    Friend Shared Function wre(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIG
    End Function
    Friend Shared Function GetGuideCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelFrontProfileLine
    End Function
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Spine
    End Function
End Class
