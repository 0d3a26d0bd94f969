''' <summary>
''' Sets AllowanceLength, separate from its Sock and AnteriorSpace allowance variants.
''' </summary>
Friend NotInheritable Class LastWriterS
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLength = value
    End Sub
End Class
