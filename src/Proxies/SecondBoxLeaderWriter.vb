''' <summary>
''' Stores a LinearDimension in the Last's DCLTWlCornerX field.
''' </summary>
Friend NotInheritable Class SecondBoxLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTWlCornerX = value
    End Sub
End Class
