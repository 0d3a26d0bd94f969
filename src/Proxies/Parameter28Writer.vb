''' <summary>
''' Sets WaistGirth, the same property that Parameter28.Read returns, to value.
''' </summary>
Friend NotInheritable Class Parameter28Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
End Class
