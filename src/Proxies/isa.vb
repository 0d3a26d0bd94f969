''' <summary>
''' Reads the Last's HeelSeatDropMult Double, with no scaling applied.
''' </summary>
Friend NotInheritable Class isa
    Friend Shared Function amga(o As Last) As Double
        Return o.HeelSeatDropMult
    End Function
End Class
