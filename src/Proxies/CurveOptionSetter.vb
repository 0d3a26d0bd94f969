''' <summary>
''' Writes the BottomTypeByNumber value of a bottom, the Double that CurveKind reads back. The three
''' methods do the same assignment.
''' </summary>
Friend NotInheritable Class CurveOptionSetter
    Friend Shared Sub wgk(o As Bottom, value As Double)
        o.BottomTypeByNumber = value
    End Sub
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.BottomTypeByNumber = value
    End Sub
    Friend Shared Sub Write(o As Bottom, value As Double)
        o.BottomTypeByNumber = value
    End Sub
End Class
