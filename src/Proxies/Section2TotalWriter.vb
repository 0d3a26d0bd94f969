''' <summary>
''' Sets a Last's AllowanceBallWidthPerp, the value Section2ResultReader reads back.
''' </summary>
Friend NotInheritable Class Section2TotalWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthPerp = value
    End Sub
End Class
