''' <summary>
''' Returns the SpringPathRotation value of a Last as a Double, without changing the Last.
''' </summary>
Friend NotInheritable Class BaseAngleReader
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringPathRotation
    End Function
End Class
