Friend NotInheritable Class XCplaneValue2Setter
    ''' <summary>
    ''' Assigns the given NurbsCurve to the Last object's MlCS property, replacing any earlier
    ''' curve.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.NurbsCurve)
        l.MlCS = value
    End Sub
End Class
