''' <summary>
''' Sets AllowanceBallGirth, separate from its Sock, Space and FeatherEdge allowance variants.
''' </summary>
Friend NotInheritable Class LastWriterN
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirth = value
    End Sub
End Class
