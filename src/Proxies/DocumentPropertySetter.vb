Friend NotInheritable Class DocumentPropertySetter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MedialBallWidthPerp = value
    End Sub
    Friend Shared Sub SetValue(ByVal l As Last, ByVal value As Double)
        l.HeelGapTotal = value
    End Sub
End Class
