''' <summary>
''' Read and GetValue both return the IntendedSockThickness of a Last, the value that
''' BaseValueWriter sets.
''' </summary>
Friend NotInheritable Class BaseValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.IntendedSockThickness
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IntendedSockThickness
    End Function
End Class
