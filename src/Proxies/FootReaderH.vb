''' <summary>
''' Returns InstepGirth, giving exactly the same result as FootReaderE.
''' </summary>
Friend NotInheritable Class FootReaderH
    Friend Shared Function Read(o As Foot) As Double
        Return o.InstepGirth
    End Function
End Class
