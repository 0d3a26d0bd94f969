''' <summary>
''' Reads the BallGirth measurement of a Foot as a Double; ArchReader reads ArchGirth from the same
''' type.
''' </summary>
Friend NotInheritable Class BallGirthReader
    Friend Shared Function GetGirth(o As Foot) As Double
        Return o.BallGirth
    End Function
End Class
