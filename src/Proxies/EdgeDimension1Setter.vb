''' <summary>
''' Stores a LinearDimension into DCLTClpCPp on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension1Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTClpCPp = value
    End Sub
End Class
