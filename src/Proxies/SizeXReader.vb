''' <summary>
''' Returns the Last's OverallLastLength as its size along X, read directly.
''' </summary>
Friend NotInheritable Class SizeXReader
    Friend Shared Function GetSizeX(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class
