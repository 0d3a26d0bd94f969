''' <summary>
''' Writes the given angular dimension into DA2CSmAngle, which AngleADimGetter reads.
''' </summary>
Friend NotInheritable Class AngleADimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA2CSmAngle = value
    End Sub
End Class
