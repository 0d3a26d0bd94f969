''' <summary>
''' Sets AllowanceHeelWidthSpace, which is also the target of LastValueWriter07.
''' </summary>
Friend NotInheritable Class LastWriterD
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSpace = value
    End Sub
End Class
