''' <summary>
''' Returns the last's CLt curve; LastOutlineReader returns CLb instead.
''' </summary>
Friend NotInheritable Class LastProfileReader
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLt
    End Function
End Class
