Friend NotInheritable Class XCplaneValue1Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's MmCS property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.MmCS = value
    End Sub
End Class
