''' <summary>
''' Returns the given Last's ArchGirth as a Double, unchanged.
''' </summary>
Friend NotInheritable Class LastGirthReader
    Friend Shared Function GetGirth(o As Last) As Double
        Return o.ArchGirth
    End Function
End Class
