''' <summary>
''' Reads the Last's FrontalDistanceFromCentralAxis Double straight from the property.
''' </summary>
Friend NotInheritable Class ixm
    Friend Shared Function amqy(o As Last) As Double
        Return o.FrontalDistanceFromCentralAxis
    End Function
End Class
