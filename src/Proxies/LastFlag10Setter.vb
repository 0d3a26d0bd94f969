''' <summary>
''' Apply assigns the Boolean to the Last's AutoHoodDesign, overwriting the prior value.
''' </summary>
Friend NotInheritable Class LastFlag10Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.AutoHoodDesign = value
    End Sub
End Class
