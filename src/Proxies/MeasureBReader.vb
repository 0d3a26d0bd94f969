''' <summary>
''' Returns the Last's InsertDepthAtHeel, the property MeasureBWriter sets.
''' </summary>
Friend NotInheritable Class MeasureBReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InsertDepthAtHeel
    End Function
End Class
