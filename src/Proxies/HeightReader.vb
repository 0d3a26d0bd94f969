Friend NotInheritable Class HeightReader
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
