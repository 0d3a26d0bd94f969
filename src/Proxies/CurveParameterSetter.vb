''' <summary>
''' Writes the ToeStyleNumber of a last, held as a Double. All four methods do the same single
''' assignment.
''' </summary>
Friend NotInheritable Class CurveParameterSetter
    Friend Shared Sub wgm(l As Last, value As Double)
        l.ToeStyleNumber = value
    End Sub
    Friend Shared Sub SetValue(l As Last, value As Double)
        l.ToeStyleNumber = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ToeStyleNumber = value
    End Sub
    Friend Shared Sub Write(l As Last, value As Double)
        l.ToeStyleNumber = value
    End Sub
End Class
