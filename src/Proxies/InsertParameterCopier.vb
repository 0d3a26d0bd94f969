''' <summary>
''' Returns the result of calling Clone on the given Insert.
''' </summary>
Friend NotInheritable Class InsertParameterCopier
    Friend Shared Function Copy(o As Insert) As Insert
        Return o.Clone()
    End Function
End Class
