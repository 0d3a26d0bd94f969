''' <summary>
''' Returns the Last's LastTopSwingAngleMult as stored, without any scaling.
''' </summary>
Friend NotInheritable Class MeasureHolderA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopSwingAngleMult
    End Function
End Class
