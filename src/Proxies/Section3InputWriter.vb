''' <summary>
''' Sets the AllowanceLengthAnteriorSpace of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section3InputWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceLengthAnteriorSpace = value
    End Sub
End Class
