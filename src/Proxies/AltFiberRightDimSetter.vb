''' <summary>
''' Apply overwrites the Insert's DA1CSlAngle member with the given AngularDimension.
''' </summary>
Friend NotInheritable Class AltFiberRightDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DA1CSlAngle = value
    End Sub
End Class
