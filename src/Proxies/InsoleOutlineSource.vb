''' <summary>
''' Returns the Curve held in a Last's CLb property.
''' </summary>
Friend NotInheritable Class InsoleOutlineSource
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLb
    End Function
End Class
