Friend NotInheritable Class DocumentPropertySetter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MedialBallWidthPerp = value
    End Sub
End Class
