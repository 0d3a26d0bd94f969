''' <summary>
''' Returns the Last's HeelSeatLength Double exactly as the instance holds it.
''' </summary>
Friend NotInheritable Class iuy
    Friend Shared Function amlw(o As Last) As Double
        Return o.HeelSeatLength
    End Function
End Class
