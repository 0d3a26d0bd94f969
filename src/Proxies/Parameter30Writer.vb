''' <summary>
''' Sets Waist2Girth, the same property that Parameter30.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter30Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.Waist2Girth = value
    End Sub
End Class
