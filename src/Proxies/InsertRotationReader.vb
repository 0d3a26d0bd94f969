''' <summary>
''' Returns an Insert's PrintAngle, the same value that InsertValueReaderF reads.
''' </summary>
Friend NotInheritable Class InsertRotationReader
    Friend Shared Function GetAngle(o As Insert) As Double
        Return o.PrintAngle
    End Function
End Class
