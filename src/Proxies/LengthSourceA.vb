''' <summary>
''' Returns the Last's AIl value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AIl
    End Function
End Class
