''' <summary>
''' Returns the Insert's DMlCSlAngle angular dimension directly from the instance passed in.
''' </summary>
Friend NotInheritable Class gju
    Friend Shared Function ahpq(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMlCSlAngle
    End Function
End Class
