''' <summary>
''' Sets AllowanceToeSpring; no numbered LastValueWriter writes this property.
''' </summary>
Friend NotInheritable Class LastWriterB
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceToeSpring = value
    End Sub
End Class
