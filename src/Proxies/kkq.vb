''' <summary>
''' Stores the passed angular dimension in the Last's DAMm2 property unchanged.
''' </summary>
Friend NotInheritable Class kkq
    Friend Shared Sub aprg(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAMm2 = value
    End Sub
End Class
