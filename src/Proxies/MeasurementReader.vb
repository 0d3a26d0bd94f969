''' <summary>
''' Six Invoke readers return a Last's OverallLastLength, HeelHeight, OverallBallWidth, InstepGirth,
''' WaistGirth and ToeSpring. These are the same six properties, in the same order, that MeasureA
''' through MeasureF read with GetValue.
''' </summary>
Friend NotInheritable Class MeasurementReader1
    Friend Shared Function Invoke(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class

Friend NotInheritable Class MeasurementReader2
    Friend Shared Function Invoke(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class

Friend NotInheritable Class MeasurementReader3
    Friend Shared Function Invoke(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class

''' <summary>
''' Readers 4 and 5 return the two girths, InstepGirth and WaistGirth, and reader 6 returns
''' ToeSpring.
''' </summary>
Friend NotInheritable Class MeasurementReader4
    Friend Shared Function Invoke(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class

Friend NotInheritable Class MeasurementReader5
    Friend Shared Function Invoke(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class

Friend NotInheritable Class MeasurementReader6
    Friend Shared Function Invoke(o As Last) As Double
        Return o.ToeSpring
    End Function
End Class
