''' <summary>
''' Writes value into the LastTopTransition of the given Last.
''' </summary>
Friend NotInheritable Class CombinedValueSetter
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LastTopTransition = value
    End Sub
End Class
