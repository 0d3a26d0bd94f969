''' <summary>
''' Sets BallGirthHeight, the same property that Parameter27.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter27Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallGirthHeight = value
    End Sub
End Class
