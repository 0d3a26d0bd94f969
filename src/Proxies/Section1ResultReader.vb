''' <summary>
''' Returns a Last's AllowanceHeelWidth value; Section1TotalWriter sets it.
''' </summary>
Friend NotInheritable Class Section1ResultReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceHeelWidth
    End Function
End Class
