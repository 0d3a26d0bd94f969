''' <summary>
''' Read and GetValue both return the Last's AnkleGirth, so either call yields the same Double.
''' </summary>
Friend NotInheritable Class AnnotationStyleReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AnkleGirth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AnkleGirth
    End Function
End Class
