''' <summary>
''' Reads an Insert's TProfileCSAngle as stored, without any unit conversion.
''' </summary>
Friend NotInheritable Class ToeAngleReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.TProfileCSAngle
    End Function
End Class
