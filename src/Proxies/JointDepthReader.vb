Friend NotInheritable Class JointDepthReader
    ''' <summary>
    ''' Returns the given Last's AlphaCutTiltFromMainPlane value as a Double.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.AlphaCutTiltFromMainPlane
    End Function
End Class
