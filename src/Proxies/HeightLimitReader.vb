''' <summary>
''' Its method wsq returns the MaxRGLSF Double of the given Last.
''' </summary>
Friend NotInheritable Class HeightLimitReader
    Friend Shared Function wsq(o As Last) As Double
        Return o.MaxRGLSF
    End Function
End Class
