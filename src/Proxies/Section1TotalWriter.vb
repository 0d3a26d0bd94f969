''' <summary>
''' Sets a Last's AllowanceHeelWidth, the value Section1ResultReader reads back.
''' </summary>
Friend NotInheritable Class Section1TotalWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceHeelWidth = value
    End Sub
End Class
