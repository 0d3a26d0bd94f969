''' <summary>
''' Returns the Last's BallGirthHeight as its size along Z, read directly.
''' </summary>
Friend NotInheritable Class SizeZReader
    Friend Shared Function GetSizeZ(o As Last) As Double
        Return o.BallGirthHeight
    End Function
End Class
