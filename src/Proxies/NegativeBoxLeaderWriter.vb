''' <summary>
''' Assigns the Last's DCLTWlCornerY linear dimension, which NegativeBoxKeyResolver reads back.
''' </summary>
Friend NotInheritable Class NegativeBoxLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTWlCornerY = value
    End Sub
End Class
