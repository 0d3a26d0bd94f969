''' <summary>
''' Returns the Last's DistFromArrowCorner value through the method wtk.
''' </summary>
Friend NotInheritable Class SecondHoleOffsetReader
    Friend Shared Function wtk(o As Last) As Double
        Return o.DistFromArrowCorner
    End Function
End Class
