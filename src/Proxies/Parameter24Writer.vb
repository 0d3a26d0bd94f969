''' <summary>
''' Sets InstepGirthAlt, the same property that Parameter24.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter24Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthAlt = value
    End Sub
End Class
