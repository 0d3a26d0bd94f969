''' <summary>
''' Twenty-five numbered classes, MeasureGetter01 through MeasureGetter25, each read one Double
''' property of an Insert through a shared Fetch and change nothing. The numbers follow a fixed
''' order: ArchLength first, then the fore-foot and rear-foot twist values, then the three-quarter
''' orthotic values, then the HProfileCS, TProfileCS and HContact values. Getters 16, 17, 24 and 25
''' have MeasureSetter classes with the same number, and those setters write the very property the
''' getter reads.
''' </summary>
Friend NotInheritable Class MeasureGetter01
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.ArchLength
    End Function
End Class
''' <summary>
''' Reads ForeFootTwistAngle, while MeasureGetter03 reads the matching fore-foot twist length.
''' </summary>
Friend NotInheritable Class MeasureGetter02
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.ForeFootTwistAngle
    End Function
End Class
''' <summary>
''' Returns the value exactly as stored, with no conversion from a percentage to a length.
''' </summary>
Friend NotInheritable Class MeasureGetter03
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.ForeFootTwistLengthAsPercentLastLength
    End Function
End Class
''' <summary>
''' Reads RearFootTwistAngle, the rear-foot counterpart of MeasureGetter02.
''' </summary>
Friend NotInheritable Class MeasureGetter04
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.RearFootTwistAngle
    End Function
End Class
''' <summary>
''' Returns the stored value unconverted, the same way MeasureGetter03 does.
''' </summary>
Friend NotInheritable Class MeasureGetter05
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.RearFootTwistLengthAsPercentLastLength
    End Function
End Class
''' <summary>
''' Reads the three-quarter orthotic rotation, and MeasureGetter07 reads the matching distance
''' value.
''' </summary>
Friend NotInheritable Class MeasureGetter06
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.ThreeQuarterOrthoticRotationFromBallLine
    End Function
End Class
Friend NotInheritable Class MeasureGetter07
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.ThreeQuarterOrthoticPercentDistanceBehindBallLine
    End Function
End Class
''' <summary>
''' Getters 08 and 09 read HProfileCSHeight and HProfileCSLength separately, and nothing here
''' combines them.
''' </summary>
Friend NotInheritable Class MeasureGetter08
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
End Class
Friend NotInheritable Class MeasureGetter09
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HProfileCSLength
    End Function
End Class
Friend NotInheritable Class MeasureGetter10
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactDepth
    End Function
End Class
''' <summary>
''' Reads the TProfileCS height, which sits between the HProfileCS and HContact readers in the
''' numbering.
''' </summary>
Friend NotInheritable Class MeasureGetter11
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.TProfileCSHeight
    End Function
End Class
''' <summary>
''' Getters 12 and 13 read the HProfileCS inner and outer values, and 14 and 15 read the TProfileCS
''' posterior and anterior values.
''' </summary>
Friend NotInheritable Class MeasureGetter12
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HProfileCSCPInner
    End Function
End Class
Friend NotInheritable Class MeasureGetter13
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HProfileCSCPOuter
    End Function
End Class
Friend NotInheritable Class MeasureGetter14
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.TProfileCSCPPosterior
    End Function
End Class
Friend NotInheritable Class MeasureGetter15
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.TProfileCSCPAnterior
    End Function
End Class
''' <summary>
''' MeasureSetter16.Assign writes this same HProfileCSAngle property.
''' </summary>
Friend NotInheritable Class MeasureGetter16
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HProfileCSAngle
    End Function
End Class
''' <summary>
''' MeasureSetter17.Assign writes this same TProfileCSAngle property.
''' </summary>
Friend NotInheritable Class MeasureGetter17
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.TProfileCSAngle
    End Function
End Class
''' <summary>
''' From 18 to 25 the getters read HContact values in m and l pairs: heights, then the inner and
''' outer values, then the angles.
''' </summary>
Friend NotInheritable Class MeasureGetter18
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSmHeight
    End Function
End Class
Friend NotInheritable Class MeasureGetter19
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSlHeight
    End Function
End Class
Friend NotInheritable Class MeasureGetter20
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSmCPInner
    End Function
End Class
Friend NotInheritable Class MeasureGetter21
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSmCPOuter
    End Function
End Class
Friend NotInheritable Class MeasureGetter22
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSlCPInner
    End Function
End Class
Friend NotInheritable Class MeasureGetter23
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSlCPOuter
    End Function
End Class
''' <summary>
''' MeasureSetter24.Assign writes this same HContactCSmAngle property.
''' </summary>
Friend NotInheritable Class MeasureGetter24
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSmAngle
    End Function
End Class
''' <summary>
''' This is the last getter, and MeasureSetter25.Assign writes the same HContactCSlAngle property.
''' </summary>
Friend NotInheritable Class MeasureGetter25
    Friend Shared Function Fetch(o As Insert) As Double
        Return o.HContactCSlAngle
    End Function
End Class
