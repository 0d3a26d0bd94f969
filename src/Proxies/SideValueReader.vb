''' <summary>
''' Reads the Last's HeelHeight Double.
''' </summary>
Friend NotInheritable Class SideValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
