''' <summary>
''' Returns the Last's HeelHeight as a Double, unchanged, despite the class name.
''' </summary>
Friend NotInheritable Class OffsetCalculator
    Friend Shared Function GetOffset(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
