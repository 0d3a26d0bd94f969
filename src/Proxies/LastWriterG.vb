''' <summary>
''' Sets AllowanceHeelHeight; no numbered LastValueWriter writes this property.
''' </summary>
Friend NotInheritable Class LastWriterG
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelHeight = value
    End Sub
End Class
