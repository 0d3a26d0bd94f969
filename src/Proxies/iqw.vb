''' <summary>
''' Writes the passed Double into the Last's SagittalDistanceFromMPJ1SMult property as given.
''' </summary>
Friend NotInheritable Class iqw
    Friend Shared Sub amds(o As Last, value As Double)
        o.SagittalDistanceFromMPJ1SMult = value
    End Sub
End Class
