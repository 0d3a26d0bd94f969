Friend NotInheritable Class Section5Reader
    ''' <summary>
    ''' Returns the Bottom's CSBWaist NurbsCurve, or Nothing if that property holds none.
    ''' </summary>
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBWaist
    End Function
End Class
