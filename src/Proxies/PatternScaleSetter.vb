''' <summary>
''' Writes the given Integer into a Last's PatchingUSpans property.
''' </summary>
Friend NotInheritable Class PatternScaleSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Integer)
        l.PatchingUSpans = value
    End Sub
End Class
