''' <summary>
''' Returns BallGirth, giving exactly the same result as FootReaderD.
''' </summary>
Friend NotInheritable Class FootReaderG
    Friend Shared Function Read(o As Foot) As Double
        Return o.BallGirth
    End Function
End Class
