''' <summary>
''' Returns the angular dimension in DA2CSmAngle; AngleAValue reads the numeric A2CSmAngle.
''' </summary>
Friend NotInheritable Class AngleADimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA2CSmAngle
    End Function
End Class
