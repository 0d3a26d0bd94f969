''' <summary>
''' Stores a LinearDimension in DTlxyCornerX, which ThirteenthLeaderKeyResolver reads back.
''' </summary>
Friend NotInheritable Class ThirteenthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTlxyCornerX = value
    End Sub
End Class
