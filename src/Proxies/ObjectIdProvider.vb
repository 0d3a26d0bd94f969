''' <summary>
''' Returns the Last's APMcMm as a Double, without any change, despite the class name.
''' </summary>
Friend NotInheritable Class ObjectIdProvider
    Friend Shared Function GetValue(o As Last) As Double
        Return o.APMcMm
    End Function
End Class
