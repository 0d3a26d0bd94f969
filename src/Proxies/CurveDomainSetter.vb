''' <summary>
''' Writes value into the ThongGrooveWidth member of a Last.
''' </summary>
Friend NotInheritable Class CurveDomainSetter
    Friend Shared Sub wha(l As Last, value As Double)
        l.ThongGrooveWidth = value
    End Sub
End Class
