''' <summary>
''' Creates a fresh PrintPrepForm on every call, which is the instance the PrintPrep check and input
''' readers take.
''' </summary>
Friend NotInheritable Class PrintPrepFormFactory
    Friend Shared Function Create() As PrintPrepForm
        Return New PrintPrepForm()
    End Function
End Class
