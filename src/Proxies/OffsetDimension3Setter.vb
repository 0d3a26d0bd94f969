''' <summary>
''' Assigns a linear dimension to the Last's DCLTCmaCPa, the member OffsetDimension3Reader reads.
''' </summary>
Friend NotInheritable Class OffsetDimension3Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTCmaCPa = value
    End Sub
End Class
