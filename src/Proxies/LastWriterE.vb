''' <summary>
''' Sets AllowanceBallGirthSpace, which is also the target of LastValueWriter13.
''' </summary>
Friend NotInheritable Class LastWriterE
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSpace = value
    End Sub
End Class
