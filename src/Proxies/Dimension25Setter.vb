''' <summary>
''' Writes an AngularDimension into DAPMcMm; Dimension25Getter reads it.
''' </summary>
Friend NotInheritable Class Dimension25Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAPMcMm = value
    End Sub
End Class
