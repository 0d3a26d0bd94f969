''' <summary>
''' Sets the AllowanceBallGirthSpace of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section4InputWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirthSpace = value
    End Sub
End Class
