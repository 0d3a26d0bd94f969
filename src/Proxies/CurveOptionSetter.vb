Friend NotInheritable Class CurveOptionSetter
    Friend Shared Sub wgk(o As Bottom, value As Double)
        o.BottomTypeByNumber = value
    End Sub
End Class
