''' <summary>
''' Stores the passed angular dimension in the Last's DAQl property unchanged.
''' </summary>
Friend NotInheritable Class kjr
    Friend Shared Sub appi(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAQl = value
    End Sub
End Class
