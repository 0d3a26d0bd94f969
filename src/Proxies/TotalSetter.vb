''' <summary>
''' Writes the given number into the last's CLTClaCPp property.
''' </summary>
Friend NotInheritable Class TotalSetter
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CLTClaCPp = value
    End Sub
End Class
