''' <summary>
''' Sets AllowanceInstepGirthFeatherEdge, which is also the target of LastValueWriter18.
''' </summary>
Friend NotInheritable Class LastWriterO
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthFeatherEdge = value
    End Sub
End Class
