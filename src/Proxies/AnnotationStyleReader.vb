Friend NotInheritable Class AnnotationStyleReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AnkleGirth
    End Function
End Class
