''' <summary>
''' Assigns a linear dimension to the Last's DCLTCmpCPa, the member OffsetDimension1Reader reads.
''' </summary>
Friend NotInheritable Class OffsetDimension1Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTCmpCPa = value
    End Sub
End Class
