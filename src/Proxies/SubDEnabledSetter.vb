''' <summary>
''' Writes the given value into the Last's MakeSubD flag.
''' </summary>
Friend NotInheritable Class SubDEnabledSetter
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.MakeSubD = value
    End Sub
End Class
