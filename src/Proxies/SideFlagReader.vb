''' <summary>
''' The IsSet overload runs by argument type: a DocumentSettings gives BuildInsertBody, and a Foot
''' gives IsLeft.
''' </summary>
Friend NotInheritable Class SideFlagReader
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BuildInsertBody
    End Function
    Friend Shared Function IsSet(foot As Foot) As Boolean
        Return foot.IsLeft
    End Function
End Class
