''' <summary>
''' Reads the Last's HeelHeightMult Double, with no scaling applied.
''' </summary>
Friend NotInheritable Class ivd
    Friend Shared Function ammg(o As Last) As Double
        Return o.HeelHeightMult
    End Function
End Class
