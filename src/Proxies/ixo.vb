''' <summary>
''' Reads the Last's SagittalDistanceFromMPJ1S Double directly from the instance.
''' </summary>
Friend NotInheritable Class ixo
    Friend Shared Function amrc(o As Last) As Double
        Return o.SagittalDistanceFromMPJ1S
    End Function
End Class
