''' <summary>
''' Stores the given Double into CLTWPointedToeRad on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterG
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWPointedToeRad = value
    End Sub
End Class
