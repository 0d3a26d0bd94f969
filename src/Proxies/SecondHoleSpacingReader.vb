''' <summary>
''' Returns the Last's MaterialWidthBeyondLockGrooveStop value through the method wtm.
''' </summary>
Friend NotInheritable Class SecondHoleSpacingReader
    Friend Shared Function wtm(o As Last) As Double
        Return o.MaterialWidthBeyondLockGrooveStop
    End Function
End Class
