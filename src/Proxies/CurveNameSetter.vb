''' <summary>
''' Writes the value to the ThongGrooveWidthMult property of a last.
''' </summary>
Friend NotInheritable Class CurveNameSetter
    Friend Shared Sub wgs(l As Last, value As Double)
        l.ThongGrooveWidthMult = value
    End Sub
End Class
