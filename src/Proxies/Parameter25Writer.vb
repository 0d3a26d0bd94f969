''' <summary>
''' Sets InstepGirthMult, the same property that Parameter25.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter25Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthMult = value
    End Sub
End Class
