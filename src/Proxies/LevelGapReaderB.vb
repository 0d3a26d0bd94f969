''' <summary>
''' Returns InsertDepthAtHeel, the property that LevelGapWriterB sets.
''' </summary>
Friend NotInheritable Class LevelGapReaderB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InsertDepthAtHeel
    End Function
End Class
