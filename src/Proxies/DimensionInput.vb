''' <summary>
''' Reads My.Settings.DimensionValue afresh on each access, with nothing cached here.
''' </summary>
Friend NotInheritable Class DimensionInput
    Friend Shared ReadOnly Property Text As String
        Get
            Return My.Settings.DimensionValue
        End Get
    End Property
End Class
