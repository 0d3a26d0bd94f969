''' <summary>
''' IsSet reads the IncludeMetPad Boolean flag from the given Insert.
''' </summary>
Friend NotInheritable Class ShapeFlagReader
    Friend Shared Function IsSet(o As Insert) As Boolean
        Return o.IncludeMetPad
    End Function
End Class
