''' <summary>
''' Sets a Last's AllowanceBallGirth, the value Section4ResultReader reads back.
''' </summary>
Friend NotInheritable Class Section4TotalWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirth = value
    End Sub
End Class
