''' <summary>
''' Writes a LinearDimension into DHmHf, which Dimension23Getter returns.
''' </summary>
Friend NotInheritable Class Dimension23Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHmHf = value
    End Sub
End Class
