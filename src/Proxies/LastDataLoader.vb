''' <summary>
''' Load calls LoadStoredData on the Last, passing keepCurrent straight through.
''' </summary>
Friend NotInheritable Class LastDataLoader
    Friend Shared Sub Load(o As Last, keepCurrent As Boolean)
        o.LoadStoredData(keepCurrent)
    End Sub
End Class
