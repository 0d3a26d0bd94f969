''' <summary>
''' Sets AllowanceBallWidthPerp; no numbered LastValueWriter writes this property.
''' </summary>
Friend NotInheritable Class LastWriterK
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthPerp = value
    End Sub
End Class
