''' <summary>
''' Returns the Last's ATl value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATl
    End Function
End Class
