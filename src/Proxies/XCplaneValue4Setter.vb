Friend NotInheritable Class XCplaneValue4Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's TlCS property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.TlCS = value
    End Sub
End Class
