''' <summary>
''' These static sources read single Double values and change nothing. MeasureSource1 and
''' MeasureSource2 overload GetValue by argument type: an Insert yields a sandal thickness value,
''' and a Last yields WGCdmsCPi or WGCdmsCPs. So the property that is read depends only on the
''' compile-time type passed. The two-digit classes 01 to 15 read Last values that come mostly in
''' base and Mult pairs, and the single-digit classes 3 to 8 read toe wall exit angles and last top
''' offsets, again with Mult partners. MeasureSource1 and MeasureSource01 are distinct classes.
''' </summary>
Friend NotInheritable Class MeasureSource1
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalToeThickness
    End Function
    ''' <summary>
    ''' This overload is chosen when the argument is typed Last, and passing a bare Nothing is
    ''' ambiguous between the two overloads.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGCdmsCPi
    End Function
End Class
Friend NotInheritable Class MeasureSource2
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalThickness
    End Function
    ''' <summary>
    ''' Mirrors MeasureSource1: the Last overload reads the CPs value where MeasureSource1 reads
    ''' CPi.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGCdmsCPs
    End Function
End Class

''' <summary>
''' This class starts the two-digit series, which covers only Last values.
''' </summary>
Friend NotInheritable Class MeasureSource01
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MmxyArcRadMult
    End Function
End Class

''' <summary>
''' Sources 02 and 03 return a value and its Mult separately, and nothing here multiplies them.
''' </summary>
Friend NotInheritable Class MeasureSource02
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMm2
    End Function
End Class

Friend NotInheritable Class MeasureSource03
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMm2Mult
    End Function
End Class

''' <summary>
''' Sources 04 and 05 read ATmEnd and its Mult.
''' </summary>
Friend NotInheritable Class MeasureSource04
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATmEnd
    End Function
End Class

Friend NotInheritable Class MeasureSource05
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATmEndMult
    End Function
End Class

''' <summary>
''' Sources 06 and 07 read the Tmxy corner fillet radius and its Mult, the corner whose X and Y
''' MeasureReader01 and 02 return.
''' </summary>
Friend NotInheritable Class MeasureSource06
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerFilletRad
    End Function
End Class

Friend NotInheritable Class MeasureSource07
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerFilletRadMult
    End Function
End Class

''' <summary>
''' Sources 08 to 15 repeat the 01 to 07 pattern for the Ml and Tl values: arc radius, AMl2, ATlEnd
''' and the corner fillet.
''' </summary>
Friend NotInheritable Class MeasureSource08
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlxyArcRad
    End Function
End Class

Friend NotInheritable Class MeasureSource09
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlxyArcRadMult
    End Function
End Class

Friend NotInheritable Class MeasureSource10
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMl2
    End Function
End Class

Friend NotInheritable Class MeasureSource11
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMl2Mult
    End Function
End Class

Friend NotInheritable Class MeasureSource12
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATlEnd
    End Function
End Class

Friend NotInheritable Class MeasureSource13
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATlEndMult
    End Function
End Class

''' <summary>
''' Reads the Tlxy fillet radius, the corner whose X and Y MeasureReader03 and 04 return.
''' </summary>
Friend NotInheritable Class MeasureSource14
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerFilletRad
    End Function
End Class

Friend NotInheritable Class MeasureSource15
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerFilletRadMult
    End Function
End Class

''' <summary>
''' The single-digit series resumes at 3, because numbers 1 and 2 are the overloaded classes above.
''' </summary>
Friend NotInheritable Class MeasureSource3
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVm
    End Function
End Class

Friend NotInheritable Class MeasureSource4
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVmMult
    End Function
End Class

''' <summary>
''' Sources 5 and 6 read the Hm exit angle and its Mult, next to the Vm pair in 3 and 4.
''' </summary>
Friend NotInheritable Class MeasureSource5
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHm
    End Function
End Class

Friend NotInheritable Class MeasureSource6
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHmMult
    End Function
End Class

''' <summary>
''' Sources 7 and 8 read LastTopOffset and its Mult, alongside the LastTopLength values that
''' MeasureHolderB and C return.
''' </summary>
Friend NotInheritable Class MeasureSource7
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopOffset
    End Function
End Class

Friend NotInheritable Class MeasureSource8
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopOffsetMult
    End Function
End Class
