Friend NotInheritable Class XCplaneValue5Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's TCSF property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.TCSF = value
    End Sub
End Class
