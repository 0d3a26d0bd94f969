''' <summary>
''' Returns an Insert's IncludeInsert flag, the same flag that InsertStateCheck and InsertValidator
''' return and InsertOptionWriterA sets.
''' </summary>
Friend NotInheritable Class InsertOptionReaderA
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.IncludeInsert
    End Function
End Class
