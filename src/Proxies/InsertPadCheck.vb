''' <summary>
''' Reports whether the given Insert has its IncludeMetPad flag set.
''' </summary>
Friend NotInheritable Class InsertPadCheck
    Friend Shared Function HasPad(o As Insert) As Boolean
        Return o.IncludeMetPad
    End Function
End Class
