''' <summary>
''' GetAnkle returns the Foot's AnkleGirth; AnnotationStyleReader reads a Last's AnkleGirth.
''' </summary>
Friend NotInheritable Class AnkleReader
    Friend Shared Function GetAnkle(o As Foot) As Double
        Return o.AnkleGirth
    End Function
End Class
