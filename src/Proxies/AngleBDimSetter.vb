''' <summary>
''' Writes the given dimension to DA2CSlAngle, the member AngleBDimGetter reads.
''' </summary>
Friend NotInheritable Class AngleBDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA2CSlAngle = value
    End Sub
End Class
