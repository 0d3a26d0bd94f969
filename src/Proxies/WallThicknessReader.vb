''' <summary>
''' Returns the Last's RailRecess value with no conversion or check.
''' </summary>
Friend NotInheritable Class WallThicknessReader
    Friend Shared Function wse(o As Last) As Double
        Return o.RailRecess
    End Function
End Class
