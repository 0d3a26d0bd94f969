''' <summary>
''' Assigns a linear dimension to the Last's DCLTCmaCPp, the member OffsetDimension2Reader reads.
''' </summary>
Friend NotInheritable Class OffsetDimension2Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTCmaCPp = value
    End Sub
End Class
