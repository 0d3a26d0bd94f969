''' <summary>
''' Read returns an Insert's A2CSmCPInner value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class FirstBendValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmCPInner
    End Function
End Class
