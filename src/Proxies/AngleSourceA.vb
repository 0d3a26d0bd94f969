''' <summary>
''' Returns the Last's AHlMult, the member AngleTargetA writes.
''' </summary>
Friend NotInheritable Class AngleSourceA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHlMult
    End Function
End Class
