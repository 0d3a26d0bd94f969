''' <summary>
''' Sets the Last's AHlMult, which AngleSourceA reads, without validating the value.
''' </summary>
Friend NotInheritable Class AngleTargetA
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHlMult = value
    End Sub
End Class
