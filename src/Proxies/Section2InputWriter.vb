''' <summary>
''' Sets the AllowanceBallWidthSpace of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section2InputWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthSpace = value
    End Sub
End Class
