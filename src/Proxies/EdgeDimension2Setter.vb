''' <summary>
''' Stores a LinearDimension into DCLTClpCPa on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension2Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTClpCPa = value
    End Sub
End Class
