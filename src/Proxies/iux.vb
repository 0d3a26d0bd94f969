''' <summary>
''' Reads the Last's HeelHeight Double straight from the property.
''' </summary>
Friend NotInheritable Class iux
    Friend Shared Function amlu(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
