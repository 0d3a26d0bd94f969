''' <summary>
''' Returns a Last's AllowanceBallGirth value; Section4TotalWriter sets it.
''' </summary>
Friend NotInheritable Class Section4ResultReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirth
    End Function
End Class
