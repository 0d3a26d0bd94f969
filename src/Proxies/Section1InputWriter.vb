''' <summary>
''' Sets the AllowanceHeelWidthSpace of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section1InputWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceHeelWidthSpace = value
    End Sub
End Class
