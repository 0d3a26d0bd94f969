''' <summary>
''' Writes an AngularDimension into DWedgeAngle, read by Dimension24Getter.
''' </summary>
Friend NotInheritable Class Dimension24Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DWedgeAngle = value
    End Sub
End Class
