''' <summary>
''' Returns the Last's ThongGrooveWidthMult Double exactly as the property yields it.
''' </summary>
Friend NotInheritable Class isd
    Friend Shared Function amgg(o As Last) As Double
        Return o.ThongGrooveWidthMult
    End Function
End Class
