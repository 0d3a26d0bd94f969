''' <summary>
''' Returns whatever the last's CLb property yields as a NurbsCurve.
''' </summary>
Friend NotInheritable Class LastOutlineReader
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
End Class
