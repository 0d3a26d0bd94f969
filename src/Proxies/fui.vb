Friend NotInheritable Class fui
    ''' <summary>
    ''' Returns the CLb NurbsCurve stored on the given Last object.
    ''' </summary>
    Friend Shared Function agkw(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CLb
    End Function
End Class
