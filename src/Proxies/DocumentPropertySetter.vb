''' <summary>
''' Assigns the given Double to HeelWidth on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DocumentPropertySetter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelWidth = value
    End Sub
End Class
