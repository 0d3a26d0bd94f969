''' <summary>
''' Sets WedgeAngle on the Last; no other writer here targets it.
''' </summary>
Friend NotInheritable Class LastWriterV
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WedgeAngle = value
    End Sub
End Class
