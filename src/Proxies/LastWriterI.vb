''' <summary>
''' Sets AllowanceHeelWidth, separate from its Sock and Space allowance variants.
''' </summary>
Friend NotInheritable Class LastWriterI
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidth = value
    End Sub
End Class
