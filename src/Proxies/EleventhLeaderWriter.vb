''' <summary>
''' Stores a linear dimension in a Last's DTmxyCornerX, the slot EleventhLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class EleventhLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTmxyCornerX = value
    End Sub
End Class
