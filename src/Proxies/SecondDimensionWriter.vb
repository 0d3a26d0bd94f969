''' <summary>
''' Assigns an AngularDimension to the DLastTopSwingAngle property of a Last.
''' </summary>
Friend NotInheritable Class SecondDimensionWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DLastTopSwingAngle = value
    End Sub
End Class
