''' <summary>
''' Returns SpineMmOnBLB from the Insert; Point3d is a structure, so callers receive a copy of the
''' point.
''' </summary>
Friend NotInheritable Class ReferencePointSource
    Friend Shared Function GetPoint(o As Insert) As Rhino.Geometry.Point3d
        Return o.SpineMmOnBLB
    End Function
End Class
