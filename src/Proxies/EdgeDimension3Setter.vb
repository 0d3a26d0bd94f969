''' <summary>
''' Stores a LinearDimension into DCLTClaCPp on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension3Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTClaCPp = value
    End Sub
End Class
