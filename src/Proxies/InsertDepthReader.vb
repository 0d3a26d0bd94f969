''' <summary>
''' Returns the insert's InsertDepth, the same value that InsertGetter02.GetValue returns.
''' </summary>
Friend NotInheritable Class InsertDepthReader
    Friend Shared Function GetDepth(o As Insert) As Double
        Return o.InsertDepth
    End Function
End Class
