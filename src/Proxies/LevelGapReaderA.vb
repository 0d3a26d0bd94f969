''' <summary>
''' Returns InsertDepth, the property that LevelGapWriterA sets.
''' </summary>
Friend NotInheritable Class LevelGapReaderA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InsertDepth
    End Function
End Class
