Friend NotInheritable Class XCplaneValue6Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's TaCS property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.TaCS = value
    End Sub
End Class
