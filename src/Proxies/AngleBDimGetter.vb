''' <summary>
''' Returns the angular dimension in DA2CSlAngle, the counterpart of AngleADimGetter's DA2CSmAngle.
''' </summary>
Friend NotInheritable Class AngleBDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA2CSlAngle
    End Function
End Class
