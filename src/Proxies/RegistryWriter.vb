''' <summary>
''' Assigns the given Double to the PatchingUSpans property of the Insert, with no rounding done
''' here.
''' </summary>
Friend NotInheritable Class RegistryWriter
    Friend Shared Sub Write(ByVal s As Insert, ByVal value As Double)
        s.PatchingUSpans = value
    End Sub
End Class
