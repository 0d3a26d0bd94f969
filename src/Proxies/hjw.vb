''' <summary>
''' Returns the Last's WedgeAngle Double as stored, with no unit conversion.
''' </summary>
Friend NotInheritable Class hjw
    Friend Shared Function ajpu(o As Last) As Double
        Return o.WedgeAngle
    End Function
End Class
