''' <summary>
''' Returns the Insert's DHCSmAngle angular dimension without copying or validating it.
''' </summary>
Friend NotInheritable Class geb
    Friend Shared Function ahei(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DHCSmAngle
    End Function
End Class
