''' <summary>
''' Sets AllowanceInstepGirthSpace, which is also the target of LastValueWriter17.
''' </summary>
Friend NotInheritable Class LastWriterF
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSpace = value
    End Sub
End Class
