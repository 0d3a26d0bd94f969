''' <summary>
''' Apply writes the Boolean straight into the Last's MakeSubD property.
''' </summary>
Friend NotInheritable Class LastFlag1Setter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.MakeSubD = value
    End Sub
End Class
