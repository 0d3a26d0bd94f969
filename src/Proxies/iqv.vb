''' <summary>
''' Sets the Last's ToeSpringMult to the supplied Double, overwriting the old value.
''' </summary>
Friend NotInheritable Class iqv
    Friend Shared Sub amdq(o As Last, value As Double)
        o.ToeSpringMult = value
    End Sub
End Class
