''' <summary>
''' Sets AllowanceBallGirthFeatherEdge, which is also the target of LastValueWriter14.
''' </summary>
Friend NotInheritable Class LastWriterL
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthFeatherEdge = value
    End Sub
End Class
