''' <summary>
''' Returns the Last's ToeStyleNumber widened to Double, not as an integer.
''' </summary>
Friend NotInheritable Class itf
    Friend Shared Function amik(o As Last) As Double
        Return o.ToeStyleNumber
    End Function
End Class
