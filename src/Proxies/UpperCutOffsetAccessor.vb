''' <summary>
''' Returns the insert's MedialGroove1Start number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class UpperCutOffsetAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MedialGroove1Start
    End Function
End Class
