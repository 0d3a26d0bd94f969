''' <summary>
''' Stores the value in InsertDepthAtHeel, which LevelGapReaderB reads back.
''' </summary>
Friend NotInheritable Class LevelGapWriterB
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtHeel = value
    End Sub
End Class
