''' <summary>
''' Sets InstepGirthHeight, the same property that Parameter26.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter26Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthHeight = value
    End Sub
End Class
