Friend NotInheritable Class XCplaneValue3Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's TmCS property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.TmCS = value
    End Sub
End Class
