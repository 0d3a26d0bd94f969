''' <summary>
''' Reads the Last's ChopToeAngle Double as stored, with no unit conversion.
''' </summary>
Friend NotInheritable Class ivg
    Friend Shared Function ammm(o As Last) As Double
        Return o.ChopToeAngle
    End Function
End Class
