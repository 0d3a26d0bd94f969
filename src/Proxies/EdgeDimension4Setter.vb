''' <summary>
''' Stores a LinearDimension into DCLTClaCPa on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension4Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTClaCPa = value
    End Sub
End Class
