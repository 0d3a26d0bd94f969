''' <summary>
''' Ignores version and returns the hardware fingerprint string from PrivatebravoTorFunctionality.
''' </summary>
Friend NotInheritable Class UnitResolver
    Friend Shared Function uxn(version As Integer) As String
        Return BrariRex.PrivatebravoTorFunctionality.GetHardwareFingerPrint()
    End Function
End Class

