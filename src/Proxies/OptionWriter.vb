''' <summary>
''' Stores option values: OptionWriter saves a Boolean in Rhino persistent settings under a key, and
''' OptionWriter1 to OptionWriter8 each set one Bottom curve angle. Each numbered writer mirrors the
''' Read of the same-numbered OptionReader, so the pair always targets one property.
''' </summary>
Friend NotInheritable Class OptionWriter
    ''' <summary>
    ''' SetBool overwrites any value already stored under the same key.
    ''' </summary>
    Friend Shared Sub Write(settings As Rhino.PersistentSettings, key As String, value As Boolean)
        settings.SetBool(key, value)
    End Sub
End Class
''' <summary>
''' Writes the angle that OptionReader1.Read returns.
''' </summary>
Friend NotInheritable Class OptionWriter1
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.MedialQuadrantCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter2
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.MedialQuadrantCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter3
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.LateralQuadrantCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter4
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.LateralQuadrantCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter5
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.MedialMidwayCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter6
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.MedialMidwayCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class OptionWriter7
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.LateralMidwayCurveStartAngle = value
    End Sub
End Class
''' <summary>
''' Last of the eight angle writers, paired with OptionReader8.
''' </summary>
Friend NotInheritable Class OptionWriter8
    Friend Shared Sub Write(b As Bottom, value As Double)
        b.LateralMidwayCurveEndAngle = value
    End Sub
End Class
