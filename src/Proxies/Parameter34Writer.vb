''' <summary>
''' Sets HeelWidth, the same property that Parameter34.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter34Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelWidth = value
    End Sub
End Class
