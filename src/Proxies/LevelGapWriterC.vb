''' <summary>
''' Stores the value in InsertDepthAtToe, which LevelGapReaderC reads back.
''' </summary>
Friend NotInheritable Class LevelGapWriterC
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtToe = value
    End Sub
End Class
