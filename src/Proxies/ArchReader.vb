''' <summary>
''' Reads the ArchGirth measurement of a Foot as a Double; BallGirthReader reads BallGirth from the
''' same type.
''' </summary>
Friend NotInheritable Class ArchReader
    Friend Shared Function GetArch(o As Foot) As Double
        Return o.ArchGirth
    End Function
End Class
