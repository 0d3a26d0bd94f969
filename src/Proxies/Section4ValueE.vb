''' <summary>
''' Returns the A2CSmCPTangent Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section4ValueE
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A2CSmCPTangent
    End Function
End Class
