Friend NotInheritable Class ftf
    ''' <summary>
    ''' Returns the Insert object's MlCSCenterOffset value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function agiq(o As Insert) As Double
        Return o.MlCSCenterOffset
    End Function
End Class
