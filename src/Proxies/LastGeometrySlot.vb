''' <summary>
''' Eighty-seven single-purpose readers, each with a shared Fetch(l) that returns one stored
''' geometry or annotation member of a Last unchanged; none builds or validates geometry, and l must
''' not be Nothing. Slots 01 to 03 give NurbsCurves, 04 to 20 and every CPp/CPa pair give
''' LinearDimensions, the members numbered 1, 2 and 3 are Curves, 69 to 82 give AngularDimensions
''' and 83 to 87 give RadialDimensions. From Slot19 on, ten groups of five follow one pattern: a CPp
''' dimension, a CPa dimension, then three curves.
''' </summary>
Friend NotInheritable Class LastGeometrySlot01
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CLt
    End Function
End Class
''' <summary>
''' CDp is a NurbsCurve, like Slot01's CLt and Slot03's CHp.
''' </summary>
Friend NotInheritable Class LastGeometrySlot02
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CDp
    End Function
End Class
''' <summary>
''' Last of the three NurbsCurve slots; Slot04 starts the LinearDimension run.
''' </summary>
Friend NotInheritable Class LastGeometrySlot03
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CHp
    End Function
End Class
''' <summary>
''' DHmHf shares its stem with HmHf, the Double that LabelValueReader7 returns.
''' </summary>
Friend NotInheritable Class LastGeometrySlot04
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DHmHf
    End Function
End Class
''' <summary>
''' DHlHf shares its stem with HlHf, read as a Double by LabelValueReader8.
''' </summary>
Friend NotInheritable Class LastGeometrySlot05
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DHlHf
    End Function
End Class
''' <summary>
''' Returns DHeelHeight, a LinearDimension object rather than a Double.
''' </summary>
Friend NotInheritable Class LastGeometrySlot06
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DHeelHeight
    End Function
End Class
''' <summary>
''' Returns DHeelSeatlength, typed LinearDimension like its neighbours.
''' </summary>
Friend NotInheritable Class LastGeometrySlot07
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DHeelSeatlength
    End Function
End Class
''' <summary>
''' By name, DMmMmc mirrors Slot09's DMlMlc, with m where that has l.
''' </summary>
Friend NotInheritable Class LastGeometrySlot08
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DMmMmc
    End Function
End Class
''' <summary>
''' DMlMlc is, by name, the l counterpart of Slot08's DMmMmc.
''' </summary>
Friend NotInheritable Class LastGeometrySlot09
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DMlMlc
    End Function
End Class
''' <summary>
''' DBallWidth is returned as the LinearDimension object itself.
''' </summary>
Friend NotInheritable Class LastGeometrySlot10
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DBallWidth
    End Function
End Class
''' <summary>
''' DToeSpring is another LinearDimension, read without recomputation.
''' </summary>
Friend NotInheritable Class LastGeometrySlot11
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DToeSpring
    End Function
End Class
''' <summary>
''' Shares its stem with TmxyCornerX, the Double that LabelSource10 returns.
''' </summary>
Friend NotInheritable Class LastGeometrySlot12
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DTmxyCornerX
    End Function
End Class
''' <summary>
''' Shares its stem with TmxyCornerY, the Double that LabelSource12 returns.
''' </summary>
Friend NotInheritable Class LastGeometrySlot13
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DTmxyCornerY
    End Function
End Class
''' <summary>
''' DTlxyCornerX is, by name, the Tl counterpart of Slot12's DTmxyCornerX.
''' </summary>
Friend NotInheritable Class LastGeometrySlot14
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DTlxyCornerX
    End Function
End Class
''' <summary>
''' DTlxyCornerY is, by name, the Tl counterpart of Slot13's DTmxyCornerY.
''' </summary>
Friend NotInheritable Class LastGeometrySlot15
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DTlxyCornerY
    End Function
End Class
''' <summary>
''' DThongGrooveWidth is a LinearDimension returned as the Last holds it.
''' </summary>
Friend NotInheritable Class LastGeometrySlot16
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DThongGrooveWidth
    End Function
End Class
''' <summary>
''' DFrontalDistanceFromCentralAxis is a LinearDimension; Slot18 holds the sagittal one.
''' </summary>
Friend NotInheritable Class LastGeometrySlot17
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DFrontalDistanceFromCentralAxis
    End Function
End Class
''' <summary>
''' DSagittalDistanceFromMPJ1S is the sagittal partner of Slot17.
''' </summary>
Friend NotInheritable Class LastGeometrySlot18
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DSagittalDistanceFromMPJ1S
    End Function
End Class
''' <summary>
''' Opens the first group of five: CPp and CPa dimensions, then curves 1 to 3.
''' </summary>
Friend NotInheritable Class LastGeometrySlot19
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCHMxyCPp
    End Function
End Class
''' <summary>
''' CPa half of the CHMxy pair begun in Slot19.
''' </summary>
Friend NotInheritable Class LastGeometrySlot20
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCHMxyCPa
    End Function
End Class
''' <summary>
''' DCHMxy1 is typed Curve, not a dimension, and so are 2 and 3.
''' </summary>
Friend NotInheritable Class LastGeometrySlot21
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHMxy1
    End Function
End Class
''' <summary>
''' Second CHMxy curve, between Slot21 and Slot23.
''' </summary>
Friend NotInheritable Class LastGeometrySlot22
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHMxy2
    End Function
End Class
''' <summary>
''' Closes the CHMxy group; Slot24 starts the CHlxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot23
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHMxy3
    End Function
End Class
''' <summary>
''' Starts the CHlxy group; VB ignores case, so CHlxy here and Slot26's CHLxy share one stem.
''' </summary>
Friend NotInheritable Class LastGeometrySlot24
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCHlxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CHlxy group begun in Slot24.
''' </summary>
Friend NotInheritable Class LastGeometrySlot25
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCHlxyCPa
    End Function
End Class
''' <summary>
''' First of the three Curve members in the CHLxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot26
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHLxy1
    End Function
End Class
''' <summary>
''' Second CHLxy curve, typed Curve rather than NurbsCurve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot27
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHLxy2
    End Function
End Class
''' <summary>
''' Closes the CHLxy group; Slot29 opens CAmpxy.
''' </summary>
Friend NotInheritable Class LastGeometrySlot28
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCHLxy3
    End Function
End Class
''' <summary>
''' CPp dimension opening the CAmpxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot29
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAmpxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CAmpxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot30
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAmpxyCPa
    End Function
End Class
''' <summary>
''' First CAmpxy curve, a Curve like every numbered member.
''' </summary>
Friend NotInheritable Class LastGeometrySlot31
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmpxy1
    End Function
End Class
''' <summary>
''' Second CAmpxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot32
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmpxy2
    End Function
End Class
''' <summary>
''' Third CAmpxy curve, ending the group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot33
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmpxy3
    End Function
End Class
''' <summary>
''' CPp dimension opening the CAmaxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot34
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAmaxyCPp
    End Function
End Class
''' <summary>
''' VB names ignore case, so DCAmaxyCpa binds to the member however its declaration capitalises it.
''' </summary>
Friend NotInheritable Class LastGeometrySlot35
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAmaxyCpa
    End Function
End Class
''' <summary>
''' First CAmaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot36
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmaxy1
    End Function
End Class
''' <summary>
''' Second CAmaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot37
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmaxy2
    End Function
End Class
''' <summary>
''' Third CAmaxy curve; Slot39 opens CAlpxy.
''' </summary>
Friend NotInheritable Class LastGeometrySlot38
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAmaxy3
    End Function
End Class
''' <summary>
''' CPp dimension opening the CAlpxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot39
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAlpxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CAlpxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot40
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAlpxyCPa
    End Function
End Class
''' <summary>
''' First CAlpxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot41
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlpxy1
    End Function
End Class
''' <summary>
''' Second CAlpxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot42
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlpxy2
    End Function
End Class
''' <summary>
''' Third CAlpxy curve, ending the group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot43
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlpxy3
    End Function
End Class
''' <summary>
''' CPp dimension opening the CAlaxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot44
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAlaxyCPp
    End Function
End Class
''' <summary>
''' Lower-case Cpa again; since case is ignored, the binding is unaffected.
''' </summary>
Friend NotInheritable Class LastGeometrySlot45
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCAlaxyCpa
    End Function
End Class
''' <summary>
''' First CAlaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot46
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlaxy1
    End Function
End Class
''' <summary>
''' Second CAlaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot47
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlaxy2
    End Function
End Class
''' <summary>
''' Third CAlaxy curve; Slot49 opens CTmxy.
''' </summary>
Friend NotInheritable Class LastGeometrySlot48
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCAlaxy3
    End Function
End Class
''' <summary>
''' Opens the CTmxy group; LabelSource2 returns CTmxyCPp, a Double with the same stem.
''' </summary>
Friend NotInheritable Class LastGeometrySlot49
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTmxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CTmxy group; LabelSource3 reads the Double CTmxyCPa.
''' </summary>
Friend NotInheritable Class LastGeometrySlot50
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTmxyCPa
    End Function
End Class
''' <summary>
''' First CTmxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot51
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmxy1
    End Function
End Class
''' <summary>
''' Second CTmxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot52
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmxy2
    End Function
End Class
''' <summary>
''' Third CTmxy curve, ending the group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot53
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmxy3
    End Function
End Class
''' <summary>
''' Opens the CTlxy group, whose Doubles LabelSource4 and 5 return.
''' </summary>
Friend NotInheritable Class LastGeometrySlot54
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTlxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CTlxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot55
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTlxyCPa
    End Function
End Class
''' <summary>
''' First CTlxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot56
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlxy1
    End Function
End Class
''' <summary>
''' Second CTlxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot57
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlxy2
    End Function
End Class
''' <summary>
''' Third CTlxy curve; Slot59 opens CTmaxy.
''' </summary>
Friend NotInheritable Class LastGeometrySlot58
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlxy3
    End Function
End Class
''' <summary>
''' Opens CTmaxy; Doubles with the same stem come from LabelSource6 and 7.
''' </summary>
Friend NotInheritable Class LastGeometrySlot59
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTmaxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CTmaxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot60
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTmaxyCPa
    End Function
End Class
''' <summary>
''' First CTmaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot61
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmaxy1
    End Function
End Class
''' <summary>
''' Second CTmaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot62
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmaxy2
    End Function
End Class
''' <summary>
''' Third CTmaxy curve, ending the group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot63
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTmaxy3
    End Function
End Class
''' <summary>
''' Opens the last group, CTlaxy; LabelSource8 and 9 return its Doubles.
''' </summary>
Friend NotInheritable Class LastGeometrySlot64
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTlaxyCPp
    End Function
End Class
''' <summary>
''' CPa dimension of the CTlaxy group.
''' </summary>
Friend NotInheritable Class LastGeometrySlot65
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.LinearDimension
        Return l.DCTlaxyCPa
    End Function
End Class
''' <summary>
''' First CTlaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot66
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlaxy1
    End Function
End Class
''' <summary>
''' Second CTlaxy curve.
''' </summary>
Friend NotInheritable Class LastGeometrySlot67
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlaxy2
    End Function
End Class
''' <summary>
''' Third CTlaxy curve, closing the last group of five.
''' </summary>
Friend NotInheritable Class LastGeometrySlot68
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.Curve
        Return l.DCTlaxy3
    End Function
End Class
''' <summary>
''' First AngularDimension slot; DAMm2 and Slot70's DAMl2 are distinct from DAMm and DAMl in Slots
''' 81 and 82.
''' </summary>
Friend NotInheritable Class LastGeometrySlot69
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAMm2
    End Function
End Class
''' <summary>
''' DAMl2 is, by name, the l partner of Slot69.
''' </summary>
Friend NotInheritable Class LastGeometrySlot70
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAMl2
    End Function
End Class
''' <summary>
''' DATmEnd; Slot72 gives the l version, DATlEnd.
''' </summary>
Friend NotInheritable Class LastGeometrySlot71
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DATmEnd
    End Function
End Class
''' <summary>
''' DATlEnd is an AngularDimension returned as stored.
''' </summary>
Friend NotInheritable Class LastGeometrySlot72
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DATlEnd
    End Function
End Class
''' <summary>
''' DATm lacks the End suffix of Slot71.
''' </summary>
Friend NotInheritable Class LastGeometrySlot73
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DATm
    End Function
End Class
''' <summary>
''' DATl is the l partner of Slot73.
''' </summary>
Friend NotInheritable Class LastGeometrySlot74
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DATl
    End Function
End Class
''' <summary>
''' DAQl comes before DAQm here, reversing the m-then-l order of the nearby slots.
''' </summary>
Friend NotInheritable Class LastGeometrySlot75
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAQl
    End Function
End Class
''' <summary>
''' DAQm is the m partner of Slot75.
''' </summary>
Friend NotInheritable Class LastGeometrySlot76
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAQm
    End Function
End Class
''' <summary>
''' DAHm, with Slot78 returning DAHl.
''' </summary>
Friend NotInheritable Class LastGeometrySlot77
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAHm
    End Function
End Class
''' <summary>
''' DAHl is an AngularDimension, like every slot from 69 to 82.
''' </summary>
Friend NotInheritable Class LastGeometrySlot78
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAHl
    End Function
End Class
''' <summary>
''' DAIm; Slot80 gives DAIl.
''' </summary>
Friend NotInheritable Class LastGeometrySlot79
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAIm
    End Function
End Class
''' <summary>
''' DAIl is the l partner of Slot79.
''' </summary>
Friend NotInheritable Class LastGeometrySlot80
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAIl
    End Function
End Class
''' <summary>
''' DAMm is the unsuffixed form of Slot69's DAMm2.
''' </summary>
Friend NotInheritable Class LastGeometrySlot81
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAMm
    End Function
End Class
''' <summary>
''' DAMl closes the AngularDimension run; RadialDimensions follow.
''' </summary>
Friend NotInheritable Class LastGeometrySlot82
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.AngularDimension
        Return l.DAMl
    End Function
End Class
''' <summary>
''' First of five RadialDimension slots, returning DCLTWPointedToeRad.
''' </summary>
Friend NotInheritable Class LastGeometrySlot83
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.RadialDimension
        Return l.DCLTWPointedToeRad
    End Function
End Class
''' <summary>
''' DCLTWSquareToeMedialRad; Slot85 returns the lateral counterpart by name.
''' </summary>
Friend NotInheritable Class LastGeometrySlot84
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.RadialDimension
        Return l.DCLTWSquareToeMedialRad
    End Function
End Class
''' <summary>
''' DCLTWSquareToeLateralRad is a RadialDimension, like its medial partner in Slot84.
''' </summary>
Friend NotInheritable Class LastGeometrySlot85
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.RadialDimension
        Return l.DCLTWSquareToeLateralRad
    End Function
End Class
''' <summary>
''' DTmxyCornerFilletRad shares its DTmxyCorner stem with Slots 12 and 13.
''' </summary>
Friend NotInheritable Class LastGeometrySlot86
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.RadialDimension
        Return l.DTmxyCornerFilletRad
    End Function
End Class
''' <summary>
''' DTlxyCornerFilletRad shares its stem with Slots 14 and 15 and ends the slot list.
''' </summary>
Friend NotInheritable Class LastGeometrySlot87
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.RadialDimension
        Return l.DTlxyCornerFilletRad
    End Function
End Class
