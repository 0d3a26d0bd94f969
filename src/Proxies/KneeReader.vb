''' <summary>
''' Reads KneeGirth from a Foot and returns it unchanged as a Double.
''' </summary>
Friend NotInheritable Class KneeReader
    Friend Shared Function GetKnee(o As Foot) As Double
        Return o.KneeGirth
    End Function
End Class
