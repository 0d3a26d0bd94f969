Friend NotInheritable Class BoxTagSource
    ''' <summary>
    ''' Returns the Last's OverallArchLength as a Double.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallArchLength
    End Function
End Class
