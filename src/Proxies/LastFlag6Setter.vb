''' <summary>
''' Apply sets ManualWaistGirth; LastFlag9Setter sets ManualArchGirth in the same way.
''' </summary>
Friend NotInheritable Class LastFlag6Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.ManualWaistGirth = value
    End Sub
End Class
