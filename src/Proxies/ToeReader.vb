''' <summary>
''' Reads ToeSpring from a Foot, as stored.
''' </summary>
Friend NotInheritable Class ToeReader
    Friend Shared Function GetToe(o As Foot) As Double
        Return o.ToeSpring
    End Function
End Class
