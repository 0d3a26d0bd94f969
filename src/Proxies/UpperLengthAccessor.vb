''' <summary>
''' Returns the insert's MedialGroove1Length number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class UpperLengthAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MedialGroove1Length
    End Function
End Class
