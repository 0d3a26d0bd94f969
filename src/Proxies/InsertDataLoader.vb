''' <summary>
''' Passes keepCurrent straight to the insert's LoadStoredData; no result comes back.
''' </summary>
Friend NotInheritable Class InsertDataLoader
    Friend Shared Sub Load(o As Insert, keepCurrent As Boolean)
        o.LoadStoredData(keepCurrent)
    End Sub
End Class
