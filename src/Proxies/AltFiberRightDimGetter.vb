''' <summary>
''' GetValue returns the AngularDimension held in the Insert's DA1CSlAngle member.
''' </summary>
Friend NotInheritable Class AltFiberRightDimGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DA1CSlAngle
    End Function
End Class
