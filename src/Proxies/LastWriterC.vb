''' <summary>
''' Sets AllowanceBallWidthSpace, which is also the target of LastValueWriter09.
''' </summary>
Friend NotInheritable Class LastWriterC
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSpace = value
    End Sub
End Class
