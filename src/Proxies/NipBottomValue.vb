''' <summary>
''' Returns an Insert's A2CSmCPTangent as a Double, the plain number that sits beside the
''' DA2CSmCPTangent dimension.
''' </summary>
Friend NotInheritable Class NipBottomValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmCPTangent
    End Function
End Class
