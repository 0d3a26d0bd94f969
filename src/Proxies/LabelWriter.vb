Friend NotInheritable Class LabelWriter
    Friend Shared Sub Write(o As Last, value As String)
        o.LastBottomsFlatteningApproach = value
    End Sub
End Class
