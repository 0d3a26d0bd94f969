''' <summary>
''' Assigns the given angular dimension to the Last's DAQm, overwriting its value.
''' </summary>
Friend NotInheritable Class kjt
    Friend Shared Sub appm(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAQm = value
    End Sub
End Class
