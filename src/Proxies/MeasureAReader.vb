''' <summary>
''' Returns the Last's InsertDepth, the property that MeasureAWriter sets.
''' </summary>
Friend NotInheritable Class MeasureAReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InsertDepth
    End Function
End Class
