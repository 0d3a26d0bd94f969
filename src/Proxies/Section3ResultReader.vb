''' <summary>
''' Returns a Last's AllowanceLength value; Section3TotalWriter sets it.
''' </summary>
Friend NotInheritable Class Section3ResultReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceLength
    End Function
End Class
