''' <summary>
''' Returns the Last's ATm value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATm
    End Function
End Class
