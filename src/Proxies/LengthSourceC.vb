''' <summary>
''' Returns the Last's AMl value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMl
    End Function
End Class
