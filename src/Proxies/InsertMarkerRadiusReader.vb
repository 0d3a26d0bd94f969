''' <summary>
''' Returns the insert's SphereRadius value as a Double.
''' </summary>
Friend NotInheritable Class InsertMarkerRadiusReader
    Friend Shared Function GetRadius(o As Insert) As Double
        Return o.SphereRadius
    End Function
End Class
