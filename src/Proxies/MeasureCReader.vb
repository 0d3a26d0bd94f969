''' <summary>
''' Returns the Last's InsertDepthAtToe, the property MeasureCWriter writes.
''' </summary>
Friend NotInheritable Class MeasureCReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InsertDepthAtToe
    End Function
End Class
