''' <summary>
''' Returns the Last's OHc Double exactly as the property yields it.
''' </summary>
Friend NotInheritable Class ixp
    Friend Shared Function amre(o As Last) As Double
        Return o.OHc
    End Function
End Class
