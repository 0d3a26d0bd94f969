''' <summary>
''' GetValue returns the AngularDimension held in the Insert's DA1CSmAngle member.
''' </summary>
Friend NotInheritable Class AltFiberLeftDimGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA1CSmAngle
    End Function
End Class
