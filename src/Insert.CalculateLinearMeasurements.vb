' Converts an insert's dimensions between two forms: stored multipliers (the *Mult properties) and
' absolute values (sizes, cusp points, heights, angles, segment and joint lengths).
' CalculateLinearMeasurementsFromMults multiplies each multiplier by a factor taken from a units
' object and writes the product through the matching setter.
' CalculateLinearMeasurementsFromDivisions goes the other way, dividing each absolute value by a
' factor to rebuild its multiplier. Angles pass through ArcTangentCalculator.Calculate on the way
' out and through GeometryMeasurer.Measure on the way back. In both methods most property groups
' branch on the same test of IsSetToDeparture, choosing between units-derived factors and the
' insert's own CustomFactor.
Partial Public Class Insert
    ''' <summary>
    ''' Derives every absolute measurement from its multiplier. Each result is a product: a value
    ''' read through a *Mult getter times a scale factor, and for angles the arctangent of such a
    ''' product divided by a second factor. Properties are read and written only through getter and
    ''' setter delegates invoked with Me. CalculateLinearMeasurementsFromDivisions is the reverse
    ''' pass over the same properties.
    ''' </summary>
    Public Sub CalculateLinearMeasurementsFromMults()
        ' The units object is resolved here rather than passed in, so this pass always scales
        ' against the result of SingletonHolder456 applied to SingletonHolder455's result.
        ' CalculateLinearMeasurementsFromDivisions resolves the same expression into activeUnits
        ' but uses it only for the Vao and Hao groups.
        Dim units As Last = SingletonHolder456.Invoke(SingletonHolder455.Invoke())
        ' The Vao group applies two different unit factors: X is scaled by
        ' SingletonHolder518(units), while Y, Z and R are scaled by SingletonHolder468(units). The
        ' reverse pass divides by the same factor for each axis, so any change to a factor here
        ' must be mirrored there.
        VaoSizeXSetter.Invoke(Me, VaoMultXGetter.Invoke(Me) * SingletonHolder518.Invoke(units))
        VaoSizeYSetter.Invoke(Me, VaoMultYGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        VaoSizeZSetter.Invoke(Me, VaoMultZGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        VaoSizeRSetter.Invoke(Me, VaoMultRGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        ' The Hao group pairs its axes differently from Vao: X and Z use SingletonHolder518, while
        ' Y, R and H use SingletonHolder468. For example, with HaoMultZ = 2 and
        ' SingletonHolder518(units) = 25, HaoSizeZ becomes 50.
        HaoSizeXSetter.Invoke(Me, HaoMultXGetter.Invoke(Me) * SingletonHolder518.Invoke(units))
        HaoSizeYSetter.Invoke(Me, HaoMultYGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        HaoSizeZSetter.Invoke(Me, HaoMultZGetter.Invoke(Me) * SingletonHolder518.Invoke(units))
        HaoSizeRSetter.Invoke(Me, HaoMultRGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        HaoSizeHSetter.Invoke(Me, HaoMultHGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        ' Both Lap multipliers are scaled by SingletonHolder486(units). The reverse pass in this
        ' file does not rebuild LapMultX or LapMultY.
        LapSizeXSetter.Invoke(Me, LapMultXGetter.Invoke(Me) * SingletonHolder486.Invoke(units))
        LapSizeYSetter.Invoke(Me, LapMultYGetter.Invoke(Me) * SingletonHolder486.Invoke(units))
        ' This value depends only on units: (SingletonHolder500 − ReadScale × table double 260) ×
        ' table double 261. CalculateLinearMeasurementsFromDivisions computes the same expression
        ' into lapSizeZ. With illustrative inputs 10, 2, 3 and 0.5, the result is (10 − 6) × 0.5 =
        ' 2. The setter receives units as its first argument.
        LapSizeZSetter.Invoke(units, (SingletonHolder500.Invoke(units) - CurveScaleReader.ReadScale(units) * DataTables.GetDouble(260)) * DataTables.GetDouble(261))

        ' If(flag, 1, 0) turns the Boolean into 0 or 1 before comparing it with integer table
        ' entry 0. If that entry is 1, True selects this branch. If it is 0, False selects it. Any
        ' other value sends every group to the Else branch. Every later group repeats this test by
        ' re-reading both the flag and the table entry.
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' In this branch each cusp coordinate and the apex height are scaled by
            ' ModelUnitResolver.ResolveFactor(units). For example, CuspMultX = 0.4 with a factor
            ' of 5 gives CuspX = 2. The factor is fetched again for every property rather than
            ' once for the group.
            CuspXSetter.Invoke(Me, CuspMultXGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspYSetter.Invoke(Me, CuspMultYGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspZSetter.Invoke(Me, CuspMultZGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspXiSetter.Invoke(Me, CuspMultXiGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspYiSetter.Invoke(Me, CuspMultYiGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspZiSetter.Invoke(Me, CuspMultZiGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspXeSetter.Invoke(Me, CuspMultXeGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspYeSetter.Invoke(Me, CuspMultYeGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            CuspZeSetter.Invoke(Me, CuspMultZeGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            ApexHeightSetter.Invoke(Me, ApexMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
        Else
            ' In the Else branch the insert's own CustomFactor replaces the units-derived factor
            ' for all ten cusp and apex values. CustomFactor is read again on each line, so a
            ' setter call that changed it partway through would affect the lines that follow.
            CuspXSetter.Invoke(Me, CuspMultXGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspYSetter.Invoke(Me, CuspMultYGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspZSetter.Invoke(Me, CuspMultZGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspXiSetter.Invoke(Me, CuspMultXiGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspYiSetter.Invoke(Me, CuspMultYiGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspZiSetter.Invoke(Me, CuspMultZiGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspXeSetter.Invoke(Me, CuspMultXeGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspYeSetter.Invoke(Me, CuspMultYeGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            CuspZeSetter.Invoke(Me, CuspMultZeGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            ApexHeightSetter.Invoke(Me, ApexMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If

        ' The slope is an arctangent of a ratio: multiplier × factor ÷ SingletonHolder468(units).
        ' For example, SlopeMult = 0.2, ResolveFactor = 5 and SingletonHolder468 = 2 pass 0.5 to
        ' Calculate. The numerator's factor depends on the branch, but the denominator is the same
        ' in both.
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            SlopeSetter.Invoke(Me, ArcTangentCalculator.Calculate(SlopeMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / SingletonHolder468.Invoke(units)))
        Else
            SlopeSetter.Invoke(Me, ArcTangentCalculator.Calculate(SlopeMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / SingletonHolder468.Invoke(units)))
        End If
        ' The base group mixes factors. The angle uses the arctangent ratio, the length uses the
        ' branch factor, and the height uses SingletonHolder468 in this branch but CustomFactor in
        ' the Else branch.
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            BaseAngleSetter.Invoke(Me, ArcTangentCalculator.Calculate(BaseAngleMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / SingletonHolder468.Invoke(units)))
            BaseLengthSetter.Invoke(Me, BaseLengthMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units))
            BaseHeightSetter.Invoke(Me, BaseHeightMultGetter.Invoke(Me) * SingletonHolder468.Invoke(units))
        Else
            BaseAngleSetter.Invoke(Me, ArcTangentCalculator.Calculate(BaseAngleMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / SingletonHolder468.Invoke(units)))
            BaseLengthSetter.Invoke(Me, BaseLengthMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            BaseHeightSetter.Invoke(Me, BaseHeightMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        ' Each segment group follows one pattern. In this branch, lengths scale by
        ' CurveScaleReader.ReadScale(units). Angles take the arctangent of multiplier ×
        ' ResolveFactor ÷ ReadScale.
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment1LengthASetter.Invoke(Me, Segment1LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment1LengthBSetter.Invoke(Me, Segment1LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            ' Worked case: Segment1AngleAMult = 0.3, ResolveFactor = 5 and ReadScale = 1.5 give
            ' Calculate(0.3 × 5 ÷ 1.5) = Calculate(1.0). Operators apply left to right, so the
            ' product is formed before the division.
            Segment1AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment1AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment1AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment1AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
        Else
            ' In the custom branch the segment lengths scale by CustomFactor instead of the curve
            ' scale, but the angles still divide by ReadScale(units). So changing the curve scale
            ' still changes custom-branch angles.
            Segment1LengthASetter.Invoke(Me, Segment1LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment1LengthBSetter.Invoke(Me, Segment1LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment1AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment1AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment1AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment1AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment2LengthASetter.Invoke(Me, Segment2LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment2LengthBSetter.Invoke(Me, Segment2LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment2AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment2AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment2AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment2AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
        Else
            Segment2LengthASetter.Invoke(Me, Segment2LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment2LengthBSetter.Invoke(Me, Segment2LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment2AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment2AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment2AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment2AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' From segment 3 onward each group sets its angles before its lengths. Each line reads
            ' only its own multiplier, so the values it produces do not depend on that order.
            Segment3AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment3AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment3AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment3AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment3LengthASetter.Invoke(Me, Segment3LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment3LengthBSetter.Invoke(Me, Segment3LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        Else
            Segment3AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment3AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment3AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment3AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment3LengthASetter.Invoke(Me, Segment3LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment3LengthBSetter.Invoke(Me, Segment3LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        ' Joint lengths sit between segment groups outside any branch. Each is always its
        ' multiplier times ReadScale(units), whatever the IsSetToDeparture test gives.
        Joint1LengthSetter.Invoke(Me, Joint1LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment4LengthASetter.Invoke(Me, Segment4LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment4LengthBSetter.Invoke(Me, Segment4LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment4AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment4AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment4AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment4AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
        Else
            Segment4LengthASetter.Invoke(Me, Segment4LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment4LengthBSetter.Invoke(Me, Segment4LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment4AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment4AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment4AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment4AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
        End If
        ' This is the same unconditional curve-scale product as the other joints, applied here to
        ' joint 2.
        Joint2LengthSetter.Invoke(Me, Joint2LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment5AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment5AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment5AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment5AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment5LengthASetter.Invoke(Me, Segment5LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment5LengthBSetter.Invoke(Me, Segment5LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        Else
            Segment5AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment5AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment5AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment5AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment5LengthASetter.Invoke(Me, Segment5LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment5LengthBSetter.Invoke(Me, Segment5LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        Joint3LengthSetter.Invoke(Me, Joint3LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment6AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment6AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment6AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment6AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment6LengthASetter.Invoke(Me, Segment6LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment6LengthBSetter.Invoke(Me, Segment6LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        Else
            Segment6AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment6AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment6AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment6AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment6LengthASetter.Invoke(Me, Segment6LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment6LengthBSetter.Invoke(Me, Segment6LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        Joint4LengthSetter.Invoke(Me, Joint4LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment7AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment7AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment7AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment7AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment7LengthASetter.Invoke(Me, Segment7LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment7LengthBSetter.Invoke(Me, Segment7LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        Else
            Segment7AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment7AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment7AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment7AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment7LengthASetter.Invoke(Me, Segment7LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment7LengthBSetter.Invoke(Me, Segment7LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        Joint5LengthSetter.Invoke(Me, Joint5LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment8AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment8AngleAMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment8AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment8AngleBMultGetter.Invoke(Me) * ModelUnitResolver.ResolveFactor(units) / CurveScaleReader.ReadScale(units)))
            Segment8LengthASetter.Invoke(Me, Segment8LengthAMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
            Segment8LengthBSetter.Invoke(Me, Segment8LengthBMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
        Else
            Segment8AngleASetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment8AngleAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment8AngleBSetter.Invoke(Me, ArcTangentCalculator.Calculate(Segment8AngleBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me) / CurveScaleReader.ReadScale(units)))
            Segment8LengthASetter.Invoke(Me, Segment8LengthAMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
            Segment8LengthBSetter.Invoke(Me, Segment8LengthBMultGetter.Invoke(Me) * CustomFactorGetter.Invoke(Me))
        End If
        ' Joint 6 closes the chain after segment 8. The pass ends here, leaving no setter that
        ' reads a result written earlier in the method.
        Joint6LengthSetter.Invoke(Me, Joint6LengthMultGetter.Invoke(Me) * CurveScaleReader.ReadScale(units))
    End Sub

    ''' <summary>
    ''' Rebuilds every multiplier from its absolute value by dividing by the factor the forward pass
    ''' multiplies by. Angles go back through GeometryMeasurer.Measure, multiplied by the forward
    ''' denominator and divided by the forward factor. The caller's units drives everything except
    ''' the Vao and Hao groups, which use the resolved active units. Two multipliers for
    ''' CustomFactor and SecondaryFactor are also derived here.
    ''' </summary>
    Friend Sub CalculateLinearMeasurementsFromDivisions(units As Last)
        ' This is the same resolution used by CalculateLinearMeasurementsFromMults. It keeps the
        ' Vao and Hao multipliers consistent with the forward pass even when the units argument is
        ' a different object.
        Dim activeUnits As Last = SingletonHolder456.Invoke(SingletonHolder455.Invoke())
        ' This is computed once from the parameter units and used as the departure-branch divisor
        ' for cusp, apex, slope, base and segment angles. The forward pass multiplies those values
        ' by ModelUnitResolver.ResolveFactor(units) instead. A multiplier therefore comes back
        ' unchanged through both passes only when the two values are equal.
        Dim lapSizeZ As Double = (SingletonHolder500.Invoke(units) - CurveScaleReader.ReadScale(units) * DataTables.GetDouble(260)) * DataTables.GetDouble(261)
        ' unitY and curveScale are cached once here. The forward pass re-reads both from units on
        ' every line, so their results match only while units returns stable values.
        Dim unitY As Double = SingletonHolder468.Invoke(units)
        Dim curveScale As Double = CurveScaleReader.ReadScale(units)
        ' CustomFactorMult is CustomFactor divided by SingletonHolder486(units), and
        ' SecondaryFactorMult below is SecondaryFactor divided by SingletonHolder487(units).
        ' Neither has a matching step in the forward pass.
        CustomFactorMultSetter.Invoke(Me, CustomFactorGetter.Invoke(Me) / SingletonHolder486.Invoke(units))
        SecondaryFactorMultSetter.Invoke(Me, SecondaryFactorGetter.Invoke(Me) / SingletonHolder487.Invoke(units))
        ' Each Vao and Hao division uses the same factor per axis as the forward pass. For
        ' example, VaoSizeX = 50 with SingletonHolder518(activeUnits) = 25 gives VaoMultX = 2,
        ' which the forward pass turns back into 50.
        VaoMultXSetter.Invoke(Me, VaoSizeXGetter.Invoke(Me) / SingletonHolder518.Invoke(activeUnits))
        VaoMultYSetter.Invoke(Me, VaoSizeYGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        VaoMultZSetter.Invoke(Me, VaoSizeZGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        VaoMultRSetter.Invoke(Me, VaoSizeRGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        HaoMultXSetter.Invoke(Me, HaoSizeXGetter.Invoke(Me) / SingletonHolder518.Invoke(activeUnits))
        HaoMultYSetter.Invoke(Me, HaoSizeYGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        HaoMultZSetter.Invoke(Me, HaoSizeZGetter.Invoke(Me) / SingletonHolder518.Invoke(activeUnits))
        HaoMultRSetter.Invoke(Me, HaoSizeRGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        HaoMultHSetter.Invoke(Me, HaoSizeHGetter.Invoke(Me) / SingletonHolder468.Invoke(activeUnits))
        ' This is the same 0/1 comparison against integer table entry 0 as the forward pass. The
        ' departure branch divides by the cached lapSizeZ and the Else branch by CustomFactor, so
        ' the caller's flag and table state choose which denominator each multiplier is built
        ' against.
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' Division with a Double divisor does not throw when the divisor is zero. If lapSizeZ
            ' is 0, CuspX = 3 gives Infinity and CuspX = 0 gives NaN, and those values are stored
            ' as multipliers.
            CuspMultXSetter.Invoke(Me, CuspXGetter.Invoke(Me) / lapSizeZ)
            CuspMultYSetter.Invoke(Me, CuspYGetter.Invoke(Me) / lapSizeZ)
            CuspMultZSetter.Invoke(Me, CuspZGetter.Invoke(Me) / lapSizeZ)
            CuspMultXiSetter.Invoke(Me, CuspXiGetter.Invoke(Me) / lapSizeZ)
            CuspMultYiSetter.Invoke(Me, CuspYiGetter.Invoke(Me) / lapSizeZ)
            CuspMultZiSetter.Invoke(Me, CuspZiGetter.Invoke(Me) / lapSizeZ)
            CuspMultXeSetter.Invoke(Me, CuspXeGetter.Invoke(Me) / lapSizeZ)
            CuspMultYeSetter.Invoke(Me, CuspYeGetter.Invoke(Me) / lapSizeZ)
            CuspMultZeSetter.Invoke(Me, CuspZeGetter.Invoke(Me) / lapSizeZ)
            ApexMultSetter.Invoke(Me, ApexHeightGetter.Invoke(Me) / lapSizeZ)
        Else
            ' CustomFactor is read for each property. A zero CustomFactor stores Infinity or NaN
            ' multipliers here and in every later Else branch of this method.
            CuspMultXSetter.Invoke(Me, CuspXGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultYSetter.Invoke(Me, CuspYGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultZSetter.Invoke(Me, CuspZGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultXiSetter.Invoke(Me, CuspXiGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultYiSetter.Invoke(Me, CuspYiGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultZiSetter.Invoke(Me, CuspZiGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultXeSetter.Invoke(Me, CuspXeGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultYeSetter.Invoke(Me, CuspYeGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            CuspMultZeSetter.Invoke(Me, CuspZeGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            ApexMultSetter.Invoke(Me, ApexHeightGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' The reverse slope is Measure(Slope) × unitY ÷ divisor. For example, Measure giving
            ' 0.5, unitY = 2 and lapSizeZ = 5 stores SlopeMult = 0.2. This undoes the forward
            ' formula only to the extent that Measure reverses ArcTangentCalculator.Calculate.
            SlopeMultSetter.Invoke(Me, GeometryMeasurer.Measure(SlopeGetter.Invoke(Me)) * unitY / lapSizeZ)
        Else
            SlopeMultSetter.Invoke(Me, GeometryMeasurer.Measure(SlopeGetter.Invoke(Me)) * unitY / CustomFactorGetter.Invoke(Me))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' The base angle follows the slope pattern. The base length divides by lapSizeZ. The
            ' base height divides by unitY, which matches the SingletonHolder468 factor the
            ' forward departure branch multiplies by.
            BaseAngleMultSetter.Invoke(Me, GeometryMeasurer.Measure(BaseAngleGetter.Invoke(Me)) * unitY / lapSizeZ)
            BaseLengthMultSetter.Invoke(Me, BaseLengthGetter.Invoke(Me) / lapSizeZ)
            BaseHeightMultSetter.Invoke(Me, BaseHeightGetter.Invoke(Me) / unitY)
        Else
            ' In the custom branch the base height divides by CustomFactor, matching the forward
            ' Else branch. Its angle still multiplies by unitY before dividing.
            BaseAngleMultSetter.Invoke(Me, GeometryMeasurer.Measure(BaseAngleGetter.Invoke(Me)) * unitY / CustomFactorGetter.Invoke(Me))
            BaseLengthMultSetter.Invoke(Me, BaseLengthGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            BaseHeightMultSetter.Invoke(Me, BaseHeightGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' Segment angles are rebuilt as Measure(angle) × curveScale ÷ lapSizeZ, mirroring the
            ' forward ratio multiplier × factor ÷ ReadScale. For example, Measure giving 1.0,
            ' curveScale = 1.5 and lapSizeZ = 5 give a multiplier of 0.3.
            Segment1AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment1AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment1AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment1AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            ' Departure-branch segment lengths divide by the cached curveScale, the exact reverse
            ' of the forward product with ReadScale(units).
            Segment1LengthAMultSetter.Invoke(Me, Segment1LengthAGetter.Invoke(Me) / curveScale)
            Segment1LengthBMultSetter.Invoke(Me, Segment1LengthBGetter.Invoke(Me) / curveScale)
        Else
            ' In the custom branch angles keep the curveScale multiplication and divide by
            ' CustomFactor, while lengths divide by CustomFactor alone.
            Segment1AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment1AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment1AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment1AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment1LengthAMultSetter.Invoke(Me, Segment1LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment1LengthBMultSetter.Invoke(Me, Segment1LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment2AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment2AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment2AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment2AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment2LengthAMultSetter.Invoke(Me, Segment2LengthAGetter.Invoke(Me) / curveScale)
            Segment2LengthBMultSetter.Invoke(Me, Segment2LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment2AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment2AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment2AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment2AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment2LengthAMultSetter.Invoke(Me, Segment2LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment2LengthBMultSetter.Invoke(Me, Segment2LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment3AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment3AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment3AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment3AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment3LengthAMultSetter.Invoke(Me, Segment3LengthAGetter.Invoke(Me) / curveScale)
            Segment3LengthBMultSetter.Invoke(Me, Segment3LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment3AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment3AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment3AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment3AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment3LengthAMultSetter.Invoke(Me, Segment3LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment3LengthBMultSetter.Invoke(Me, Segment3LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        ' Joint multipliers are rebuilt outside any branch by dividing by curveScale, matching the
        ' forward pass's unconditional product. A zero curveScale yields Infinity or NaN for every
        ' joint.
        Joint1LengthMultSetter.Invoke(Me, Joint1LengthGetter.Invoke(Me) / curveScale)
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            ' Segments 4 to 8 repeat the segment-1 pattern, with each joint multiplier rebuilt
            ' between consecutive segment groups as in the forward pass.
            Segment4AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment4AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment4AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment4AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment4LengthAMultSetter.Invoke(Me, Segment4LengthAGetter.Invoke(Me) / curveScale)
            Segment4LengthBMultSetter.Invoke(Me, Segment4LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment4AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment4AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment4AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment4AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment4LengthAMultSetter.Invoke(Me, Segment4LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment4LengthBMultSetter.Invoke(Me, Segment4LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        Joint2LengthMultSetter.Invoke(Me, Joint2LengthGetter.Invoke(Me) / curveScale)
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment5AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment5AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment5AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment5AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment5LengthAMultSetter.Invoke(Me, Segment5LengthAGetter.Invoke(Me) / curveScale)
            Segment5LengthBMultSetter.Invoke(Me, Segment5LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment5AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment5AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment5AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment5AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment5LengthAMultSetter.Invoke(Me, Segment5LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment5LengthBMultSetter.Invoke(Me, Segment5LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        Joint3LengthMultSetter.Invoke(Me, Joint3LengthGetter.Invoke(Me) / curveScale)
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment6AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment6AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment6AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment6AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment6LengthAMultSetter.Invoke(Me, Segment6LengthAGetter.Invoke(Me) / curveScale)
            Segment6LengthBMultSetter.Invoke(Me, Segment6LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment6AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment6AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment6AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment6AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment6LengthAMultSetter.Invoke(Me, Segment6LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment6LengthBMultSetter.Invoke(Me, Segment6LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        Joint4LengthMultSetter.Invoke(Me, Joint4LengthGetter.Invoke(Me) / curveScale)
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment7AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment7AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment7AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment7AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment7LengthAMultSetter.Invoke(Me, Segment7LengthAGetter.Invoke(Me) / curveScale)
            Segment7LengthBMultSetter.Invoke(Me, Segment7LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment7AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment7AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment7AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment7AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment7LengthAMultSetter.Invoke(Me, Segment7LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment7LengthBMultSetter.Invoke(Me, Segment7LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        Joint5LengthMultSetter.Invoke(Me, Joint5LengthGetter.Invoke(Me) / curveScale)
        If If(IsSetToDepartureGetter.Invoke(Me), 1, 0) = DataTables.GetInt(0) Then
            Segment8AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment8AngleAGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment8AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment8AngleBGetter.Invoke(Me)) * curveScale / lapSizeZ)
            Segment8LengthAMultSetter.Invoke(Me, Segment8LengthAGetter.Invoke(Me) / curveScale)
            Segment8LengthBMultSetter.Invoke(Me, Segment8LengthBGetter.Invoke(Me) / curveScale)
        Else
            Segment8AngleAMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment8AngleAGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment8AngleBMultSetter.Invoke(Me, GeometryMeasurer.Measure(Segment8AngleBGetter.Invoke(Me)) * curveScale / CustomFactorGetter.Invoke(Me))
            Segment8LengthAMultSetter.Invoke(Me, Segment8LengthAGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
            Segment8LengthBMultSetter.Invoke(Me, Segment8LengthBGetter.Invoke(Me) / CustomFactorGetter.Invoke(Me))
        End If
        ' Joint 6 is the last value rebuilt. After this, every multiplier the forward pass reads
        ' has been rewritten except LapMultX and LapMultY.
        Joint6LengthMultSetter.Invoke(Me, Joint6LengthGetter.Invoke(Me) / curveScale)
    End Sub
End Class
