''' <summary>
''' Apply overwrites the Insert's DA1CSmAngle member with the given AngularDimension.
''' </summary>
Friend NotInheritable Class AltFiberLeftDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA1CSmAngle = value
    End Sub
End Class
