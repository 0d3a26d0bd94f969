''' <summary>
''' Sets a Last's AllowanceLength, the value Section3ResultReader reads back.
''' </summary>
Friend NotInheritable Class Section3TotalWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceLength = value
    End Sub
End Class
