''' <summary>
''' Apply sets ManualArchGirth, in the same style as LastFlag6Setter's ManualWaistGirth.
''' </summary>
Friend NotInheritable Class LastFlag9Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualArchGirth = value
    End Sub
End Class
