''' <summary>
''' Writes the value to the FrontalDistanceFromCentralAxisMult property of a last.
''' </summary>
Friend NotInheritable Class CurveLabelSetter
    Friend Shared Sub wgu(l As Last, value As Double)
        l.FrontalDistanceFromCentralAxisMult = value
    End Sub
End Class
