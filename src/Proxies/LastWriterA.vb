''' <summary>
''' Sets AllowanceLengthAnteriorSpace, which is also the target of LastValueWriter11.
''' </summary>
Friend NotInheritable Class LastWriterA
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthAnteriorSpace = value
    End Sub
End Class
