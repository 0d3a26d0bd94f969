''' <summary>
''' Returns the Last's HeelHeight value unchanged, with no conversion.
''' </summary>
Friend NotInheritable Class WedgeHeightReader
    Friend Shared Function GetWedgeHeight(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
