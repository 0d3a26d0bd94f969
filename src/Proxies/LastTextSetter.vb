''' <summary>
''' Assigns the string to SockType with no trimming or validation.
''' </summary>
Friend NotInheritable Class LastTextSetter
    Friend Shared Sub SetValue(o As Last, value As String)
        o.SockType = value
    End Sub
End Class
