''' <summary>
''' Four setters write a single Double into one angle property of an Insert. Each is numbered 16,
''' 17, 24 or 25 to match the MeasureGetter that reads the same property, and no range check happens
''' here.
''' </summary>
Friend NotInheritable Class MeasureSetter16
    Friend Shared Sub Assign(o As Insert, value As Double)
        o.HProfileCSAngle = value
    End Sub
End Class
Friend NotInheritable Class MeasureSetter17
    Friend Shared Sub Assign(o As Insert, value As Double)
        o.TProfileCSAngle = value
    End Sub
End Class
Friend NotInheritable Class MeasureSetter24
    Friend Shared Sub Assign(o As Insert, value As Double)
        o.HContactCSmAngle = value
    End Sub
End Class
Friend NotInheritable Class MeasureSetter25
    Friend Shared Sub Assign(o As Insert, value As Double)
        o.HContactCSlAngle = value
    End Sub
End Class
