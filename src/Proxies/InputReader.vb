''' <summary>
''' Wraps single properties of a Last object in small sealed classes, each with Shared functions
''' that take a Last and return one of its values as a Double. None of the classes holds a field, so
''' every call reads the property again from the object passed in, and calls may come in any order.
''' InputReader001 through InputReader142 offer both Read and GetValue, and in each of those classes
''' the two functions return the same property, so either name gives the same result. InputReader143
''' through InputReader192 offer only Read. No function checks its argument for Nothing before
''' reading from it.
''' </summary>
Friend NotInheritable Class InputReader001
    ''' <summary>
    ''' Reads straight from the Last passed in on each call, so a change to that object shows up on
    ''' the next call with no refresh step.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallLastLength
    End Function
    ''' <summary>
    ''' GetValue and Read return the same property; edit them together, or callers that use
    ''' different names will get different values.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class

''' <summary>
''' Reads the Alt-suffixed property; no class in this file reads an AnkleGirth property without that
''' suffix.
''' </summary>
Friend NotInheritable Class InputReader002
    Friend Shared Function Read(o As Last) As Double
        Return o.AnkleGirthAlt
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AnkleGirthAlt
    End Function
End Class

''' <summary>
''' InputReader003 and InputReader004 read LongHeelGirth and its Alt variant, two separate
''' properties; swapping the classes swaps the values without any error.
''' </summary>
Friend NotInheritable Class InputReader003
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LongHeelGirth
    End Function
End Class

''' <summary>
''' Both functions here read the Alt property; because both classes return Double, the compiler
''' cannot catch a mix-up with InputReader003.
''' </summary>
Friend NotInheritable Class InputReader004
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirthAlt
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LongHeelGirthAlt
    End Function
End Class

''' <summary>
''' First of a long run of readers over Mult-suffixed properties; each function returns what the
''' Last holds at call time, with no range check.
''' </summary>
Friend NotInheritable Class InputReader005
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirthMult
    End Function
End Class

''' <summary>
''' No scaling or default is applied, so whatever the property yields, including zero or a negative
''' value, is returned as is.
''' </summary>
Friend NotInheritable Class InputReader006
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthMult
    End Function
End Class

''' <summary>
''' The class holds no state, so concurrent calls with different Last objects cannot interfere with
''' each other through this class.
''' </summary>
Friend NotInheritable Class InputReader007
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchGirthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ArchGirthMult
    End Function
End Class

''' <summary>
''' Callers choose which Mult value they get purely by which class they name; the code of
''' InputReader005 through InputReader008 is otherwise identical.
''' </summary>
Friend NotInheritable Class InputReader008
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallWidthMult
    End Function
End Class

''' <summary>
''' Read and GetValue are interchangeable here; the result depends only on the Last argument, not on
''' which function is called.
''' </summary>
Friend NotInheritable Class InputReader009
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelHeightMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelHeightMult
    End Function
End Class

''' <summary>
''' Sealed and all-Shared, so there is nothing to inherit, and each call is independent of any
''' earlier one.
''' </summary>
Friend NotInheritable Class InputReader010
    Friend Shared Function Read(o As Last) As Double
        Return o.ThongGrooveWidthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ThongGrooveWidthMult
    End Function
End Class

''' <summary>
''' Called through the class name; no instance needs to be created or configured before use.
''' </summary>
Friend NotInheritable Class InputReader011
    Friend Shared Function Read(o As Last) As Double
        Return o.FrontalDistanceFromCentralAxisMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.FrontalDistanceFromCentralAxisMult
    End Function
End Class

''' <summary>
''' No caching is done; if the Last changes between two calls, the second call returns the new
''' value.
''' </summary>
Friend NotInheritable Class InputReader012
    Friend Shared Function Read(o As Last) As Double
        Return o.SagittalDistanceFromMPJ1SMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SagittalDistanceFromMPJ1SMult
    End Function
End Class

''' <summary>
''' The property is returned as a Double; any check that the value makes sense belongs to the
''' caller, since none happens here.
''' </summary>
Friend NotInheritable Class InputReader013
    Friend Shared Function Read(o As Last) As Double
        Return o.ChopToeDistanceMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ChopToeDistanceMult
    End Function
End Class

''' <summary>
''' The two functions could return different values only if one of them were edited without the
''' other.
''' </summary>
Friend NotInheritable Class InputReader014
    Friend Shared Function Read(o As Last) As Double
        Return o.WedgeAngleMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WedgeAngleMult
    End Function
End Class

''' <summary>
''' Call order does not matter, because no function in this class writes to the Last or stores a
''' value.
''' </summary>
Friend NotInheritable Class InputReader015
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelSeatLengthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelSeatLengthMult
    End Function
End Class

''' <summary>
''' Read at call time: if HeelSeatDropMult is 1.5 when called, both Read and GetValue return 1.5.
''' </summary>
Friend NotInheritable Class InputReader016
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelSeatDropMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelSeatDropMult
    End Function
End Class

''' <summary>
''' Nothing is stored by this class, so there is nothing to invalidate when the Last changes.
''' </summary>
Friend NotInheritable Class InputReader017
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeSpringMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeSpringMult
    End Function
End Class

''' <summary>
''' ArchLengthMult here and InstepLengthMult in the next class are separate properties; choose the
''' class by the property it names.
''' </summary>
Friend NotInheritable Class InputReader018
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchLengthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ArchLengthMult
    End Function
End Class

''' <summary>
''' Same form as its neighbours; only the property named in the two Return statements sets it apart.
''' </summary>
Friend NotInheritable Class InputReader019
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepLengthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepLengthMult
    End Function
End Class

''' <summary>
''' Both functions must name HlHfMult for the pair to stay consistent.
''' </summary>
Friend NotInheritable Class InputReader020
    Friend Shared Function Read(o As Last) As Double
        Return o.HlHfMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HlHfMult
    End Function
End Class

''' <summary>
''' InputReader021 and InputReader022 read MlMlcMult and MmMmcMult, whose names differ by one
''' letter; a typo between them would compile and return the wrong value.
''' </summary>
Friend NotInheritable Class InputReader021
    Friend Shared Function Read(o As Last) As Double
        Return o.MlMlcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlMlcMult
    End Function
End Class

''' <summary>
''' With no instance state, this class can be called from anywhere once a Last exists.
''' </summary>
Friend NotInheritable Class InputReader022
    Friend Shared Function Read(o As Last) As Double
        Return o.MmMmcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MmMmcMult
    End Function
End Class

''' <summary>
''' TlTlcMult here and TmTmcMult in InputReader025 differ by one letter; both compile, so a mix-up
''' would show only in results.
''' </summary>
Friend NotInheritable Class InputReader023
    Friend Shared Function Read(o As Last) As Double
        Return o.TlTlcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlTlcMult
    End Function
End Class

''' <summary>
''' Unlike the Mult readers around it, this class reads a property without that suffix, and its
''' number gives no hint of this.
''' </summary>
Friend NotInheritable Class InputReader024
    Friend Shared Function Read(o As Last) As Double
        Return o.LongHeelGirthOfLastTrimmedByOrthotic
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LongHeelGirthOfLastTrimmedByOrthotic
    End Function
End Class

''' <summary>
''' Same pattern: the Last is read, nothing is written, and the result is returned without
''' adjustment.
''' </summary>
Friend NotInheritable Class InputReader025
    Friend Shared Function Read(o As Last) As Double
        Return o.TmTmcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmTmcMult
    End Function
End Class

''' <summary>
''' IlIcMult here and ImIcMult in the next class are separate properties read by otherwise identical
''' code.
''' </summary>
Friend NotInheritable Class InputReader026
    Friend Shared Function Read(o As Last) As Double
        Return o.IlIcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IlIcMult
    End Function
End Class

''' <summary>
''' Only the property access happens here, so any failure can come only from that access.
''' </summary>
Friend NotInheritable Class InputReader027
    Friend Shared Function Read(o As Last) As Double
        Return o.ImIcMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ImIcMult
    End Function
End Class

''' <summary>
''' ShortHeelGirth here and ShortHeelGirthAlt in InputReader040 are separate properties, so these
''' two classes are not interchangeable.
''' </summary>
Friend NotInheritable Class InputReader028
    Friend Shared Function Read(o As Last) As Double
        Return o.ShortHeelGirth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ShortHeelGirth
    End Function
End Class

''' <summary>
''' Returns whatever HeelAxisAngleMult holds; this class does no unit conversion.
''' </summary>
Friend NotInheritable Class InputReader029
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelAxisAngleMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngleMult
    End Function
End Class

''' <summary>
''' Read and GetValue give equal results for the same Last; for a Last whose PoffsetMult is 0, both
''' return 0.
''' </summary>
Friend NotInheritable Class InputReader030
    Friend Shared Function Read(o As Last) As Double
        Return o.PoffsetMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.PoffsetMult
    End Function
End Class

''' <summary>
''' InputReader031 through InputReader039 form a run of A-prefixed Mult readers that differ only in
''' the letters after A.
''' </summary>
Friend NotInheritable Class InputReader031
    Friend Shared Function Read(o As Last) As Double
        Return o.AHmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHmMult
    End Function
End Class

''' <summary>
''' AHmMult in the class above is a different property despite its near-identical name.
''' </summary>
Friend NotInheritable Class InputReader032
    Friend Shared Function Read(o As Last) As Double
        Return o.AHlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHlMult
    End Function
End Class

''' <summary>
''' Part of the same run; like the others, it does no validation before returning the value.
''' </summary>
Friend NotInheritable Class InputReader033
    Friend Shared Function Read(o As Last) As Double
        Return o.AImMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AImMult
    End Function
End Class

''' <summary>
''' Each call goes back to the Last, so the value is current as of that call, not as of any earlier
''' read.
''' </summary>
Friend NotInheritable Class InputReader034
    Friend Shared Function Read(o As Last) As Double
        Return o.AIlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AIlMult
    End Function
End Class

''' <summary>
''' AMmMult here and AMm2Mult in InputReader045 are separate properties.
''' </summary>
Friend NotInheritable Class InputReader035
    Friend Shared Function Read(o As Last) As Double
        Return o.AMmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMmMult
    End Function
End Class

''' <summary>
''' AMlMult here and AMl2Mult in InputReader049 are separate properties, so these two readers cannot
''' stand in for each other.
''' </summary>
Friend NotInheritable Class InputReader036
    Friend Shared Function Read(o As Last) As Double
        Return o.AMlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMlMult
    End Function
End Class

''' <summary>
''' ATmMult here and ATmEndMult in InputReader046 are separate values read by identical code.
''' </summary>
Friend NotInheritable Class InputReader037
    Friend Shared Function Read(o As Last) As Double
        Return o.ATmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATmMult
    End Function
End Class

''' <summary>
''' ATlMult here and ATlEndMult in InputReader050 are separate; pick the class by the exact property
''' needed.
''' </summary>
Friend NotInheritable Class InputReader038
    Friend Shared Function Read(o As Last) As Double
        Return o.ATlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATlMult
    End Function
End Class

''' <summary>
''' Last of the consecutive A-prefixed run that starts at InputReader031, with the same stateless
''' read-through behaviour.
''' </summary>
Friend NotInheritable Class InputReader039
    Friend Shared Function Read(o As Last) As Double
        Return o.AQlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AQlMult
    End Function
End Class

''' <summary>
''' Alt variant of the property read by InputReader028; neither class falls back to the other.
''' </summary>
Friend NotInheritable Class InputReader040
    Friend Shared Function Read(o As Last) As Double
        Return o.ShortHeelGirthAlt
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ShortHeelGirthAlt
    End Function
End Class

''' <summary>
''' Reads only the Y value for this corner; no TmxyCornerX reader appears among these classes.
''' </summary>
Friend NotInheritable Class InputReader041
    Friend Shared Function Read(o As Last) As Double
        Return o.TmxyCornerYMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerYMult
    End Function
End Class

''' <summary>
''' InputReader042 and InputReader043 read the X and Y properties of the same corner separately, so
''' a caller that needs both must call each class.
''' </summary>
Friend NotInheritable Class InputReader042
    Friend Shared Function Read(o As Last) As Double
        Return o.TlxyCornerXMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerXMult
    End Function
End Class

''' <summary>
''' Y counterpart to InputReader042; the two reads are independent, and each reflects the Last at
''' its own call.
''' </summary>
Friend NotInheritable Class InputReader043
    Friend Shared Function Read(o As Last) As Double
        Return o.TlxyCornerYMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerYMult
    End Function
End Class

''' <summary>
''' The value is passed through with no check, so a zero or negative radius multiplier comes back
''' unchanged.
''' </summary>
Friend NotInheritable Class InputReader044
    Friend Shared Function Read(o As Last) As Double
        Return o.MmxyArcRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MmxyArcRadMult
    End Function
End Class

''' <summary>
''' A second AMm property, separate from the one InputReader035 reads.
''' </summary>
Friend NotInheritable Class InputReader045
    Friend Shared Function Read(o As Last) As Double
        Return o.AMm2Mult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMm2Mult
    End Function
End Class

''' <summary>
''' Reads the End variant; InputReader037 reads the plain one.
''' </summary>
Friend NotInheritable Class InputReader046
    Friend Shared Function Read(o As Last) As Double
        Return o.ATmEndMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATmEndMult
    End Function
End Class

''' <summary>
''' No bounds are applied to the result; callers decide what a zero or negative value means.
''' </summary>
Friend NotInheritable Class InputReader047
    Friend Shared Function Read(o As Last) As Double
        Return o.TmxyCornerFilletRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerFilletRadMult
    End Function
End Class

''' <summary>
''' Paired by name with InputReader044, but the two read separate radius properties and share no
''' code.
''' </summary>
Friend NotInheritable Class InputReader048
    Friend Shared Function Read(o As Last) As Double
        Return o.MlxyArcRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlxyArcRadMult
    End Function
End Class

''' <summary>
''' Separate from InputReader036; the 2 in the property name selects a separately named member.
''' </summary>
Friend NotInheritable Class InputReader049
    Friend Shared Function Read(o As Last) As Double
        Return o.AMl2Mult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMl2Mult
    End Function
End Class

''' <summary>
''' End variant of the property read by InputReader038, read in the same stateless way.
''' </summary>
Friend NotInheritable Class InputReader050
    Friend Shared Function Read(o As Last) As Double
        Return o.ATlEndMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATlEndMult
    End Function
End Class

''' <summary>
''' Fillet counterpart to InputReader047 for the Tl corner.
''' </summary>
Friend NotInheritable Class InputReader051
    Friend Shared Function Read(o As Last) As Double
        Return o.TlxyCornerFilletRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerFilletRadMult
    End Function
End Class

''' <summary>
''' InputReader052 through InputReader054 read CLTW corner X and Y properties; no CLTWlCornerY
''' reader appears in this file.
''' </summary>
Friend NotInheritable Class InputReader052
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWmCornerXMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWmCornerXMult
    End Function
End Class

''' <summary>
''' Y counterpart to InputReader052; each value is read on its own call.
''' </summary>
Friend NotInheritable Class InputReader053
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWmCornerYMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWmCornerYMult
    End Function
End Class

''' <summary>
''' Same read-through pattern; the result reflects only this one property.
''' </summary>
Friend NotInheritable Class InputReader054
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWlCornerXMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWlCornerXMult
    End Function
End Class

''' <summary>
''' Reads an allowance rather than a Mult; the sock and feather-edge allowances for the same girth
''' have their own readers in InputReader062 and InputReader192.
''' </summary>
Friend NotInheritable Class InputReader055
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaist2GirthSockLining
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceWaist2GirthSockLining
    End Function
End Class

''' <summary>
''' Like every reader here, this one does no arithmetic on the value it returns.
''' </summary>
Friend NotInheritable Class InputReader056
    Friend Shared Function Read(o As Last) As Double
        Return o.TaxyPointFilletRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TaxyPointFilletRadMult
    End Function
End Class

''' <summary>
''' CAStLengthMult is a separate member from the CAST-prefixed values read from InputReader144
''' onward, despite the shared letters.
''' </summary>
Friend NotInheritable Class InputReader057
    Friend Shared Function Read(o As Last) As Double
        Return o.CAStLengthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAStLengthMult
    End Function
End Class

''' <summary>
''' InputReader058 through InputReader060 read three CLTW toe properties, and the class chosen
''' decides which one is returned.
''' </summary>
Friend NotInheritable Class InputReader058
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWPointedToeRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWPointedToeRadMult
    End Function
End Class

''' <summary>
''' Medial counterpart to InputReader060; both read their own property with identical code.
''' </summary>
Friend NotInheritable Class InputReader059
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWSquareToeMedialRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWSquareToeMedialRadMult
    End Function
End Class

''' <summary>
''' Lateral counterpart to InputReader059.
''' </summary>
Friend NotInheritable Class InputReader060
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTWSquareToeLateralRadMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWSquareToeLateralRadMult
    End Function
End Class

''' <summary>
''' First of the LastTop readers, which appear at several non-consecutive numbers up to
''' InputReader072.
''' </summary>
Friend NotInheritable Class InputReader061
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopSwingAngleMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopSwingAngleMult
    End Function
End Class

''' <summary>
''' Feather-edge allowance for the same girth as InputReader055, read separately.
''' </summary>
Friend NotInheritable Class InputReader062
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaist2GirthFeatherEdge
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceWaist2GirthFeatherEdge
    End Function
End Class

''' <summary>
''' Another LastTop value; the Double comes straight from the Last.
''' </summary>
Friend NotInheritable Class InputReader063
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopLengthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopLengthMult
    End Function
End Class

''' <summary>
''' No change of angle units is made in this class; any such handling happens elsewhere.
''' </summary>
Friend NotInheritable Class InputReader064
    Friend Shared Function Read(o As Last) As Double
        Return o.DorsalAngleAtIPMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.DorsalAngleAtIPMult
    End Function
End Class

''' <summary>
''' InputReader065 through InputReader068 read four ToeWallCurveExitAngle properties that differ
''' only in their two-letter suffix, and a wrong suffix still compiles.
''' </summary>
Friend NotInheritable Class InputReader065
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeWallCurveExitAngleVlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVlMult
    End Function
End Class

''' <summary>
''' The Hl variant in that group of four.
''' </summary>
Friend NotInheritable Class InputReader066
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeWallCurveExitAngleHlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHlMult
    End Function
End Class

''' <summary>
''' The Vm variant in the same group.
''' </summary>
Friend NotInheritable Class InputReader067
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeWallCurveExitAngleVmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleVmMult
    End Function
End Class

''' <summary>
''' The Hm variant, which completes the group of four.
''' </summary>
Friend NotInheritable Class InputReader068
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeWallCurveExitAngleHmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHmMult
    End Function
End Class

''' <summary>
''' Nothing here restricts the sign of the value, so a negative offset comes back as it is held.
''' </summary>
Friend NotInheritable Class InputReader069
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopOffsetMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopOffsetMult
    End Function
End Class

''' <summary>
''' The width value has no lower bound here; a zero comes back as 0.
''' </summary>
Friend NotInheritable Class InputReader070
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopWidthMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopWidthMult
    End Function
End Class

''' <summary>
''' Read on demand, with nothing stored between calls.
''' </summary>
Friend NotInheritable Class InputReader071
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopTransitionMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopTransitionMult
    End Function
End Class

''' <summary>
''' Lateral offset variant in the LastTop group, separate from InputReader069.
''' </summary>
Friend NotInheritable Class InputReader072
    Friend Shared Function Read(o As Last) As Double
        Return o.LastTopLateralOffsetMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopLateralOffsetMult
    End Function
End Class

''' <summary>
''' MmRollHeightMult here and MlRollHeightMult in the next class are read independently.
''' </summary>
Friend NotInheritable Class InputReader073
    Friend Shared Function Read(o As Last) As Double
        Return o.MmRollHeightMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MmRollHeightMult
    End Function
End Class

''' <summary>
''' The Ml counterpart of InputReader073.
''' </summary>
Friend NotInheritable Class InputReader074
    Friend Shared Function Read(o As Last) As Double
        Return o.MlRollHeightMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlRollHeightMult
    End Function
End Class

''' <summary>
''' InputReader075 through InputReader085 read InstepGirth concave-angle properties and IG-prefixed
''' properties, most of them in lateral and medial pairs.
''' </summary>
Friend NotInheritable Class InputReader075
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthConcaveAngleLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirthConcaveAngleLateralMult
    End Function
End Class

''' <summary>
''' Medial partner of InputReader075.
''' </summary>
Friend NotInheritable Class InputReader076
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthConcaveAngleMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirthConcaveAngleMedialMult
    End Function
End Class

''' <summary>
''' IGCmQzMult here and IGClQzMult in the next class differ by one letter and are separate
''' properties.
''' </summary>
Friend NotInheritable Class InputReader077
    Friend Shared Function Read(o As Last) As Double
        Return o.IGCmQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGCmQzMult
    End Function
End Class

''' <summary>
''' Partner of InputReader077, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader078
    Friend Shared Function Read(o As Last) As Double
        Return o.IGClQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGClQzMult
    End Function
End Class

''' <summary>
''' SImMult here and SIlMult in InputReader080 are read by identical code and differ only in the
''' property named.
''' </summary>
Friend NotInheritable Class InputReader079
    Friend Shared Function Read(o As Last) As Double
        Return o.SImMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SImMult
    End Function
End Class

''' <summary>
''' Partner of InputReader079, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader080
    Friend Shared Function Read(o As Last) As Double
        Return o.SIlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SIlMult
    End Function
End Class

''' <summary>
''' IGConcaveOffsetLateralMult here and IGConcaveOffsetLateralVerticalMult in InputReader083 are
''' separate; the Vertical suffix selects a different member.
''' </summary>
Friend NotInheritable Class InputReader081
    Friend Shared Function Read(o As Last) As Double
        Return o.IGConcaveOffsetLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGConcaveOffsetLateralMult
    End Function
End Class

''' <summary>
''' Medial partner of InputReader081; its Vertical form is read by InputReader084.
''' </summary>
Friend NotInheritable Class InputReader082
    Friend Shared Function Read(o As Last) As Double
        Return o.IGConcaveOffsetMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGConcaveOffsetMedialMult
    End Function
End Class

''' <summary>
''' Vertical counterpart of InputReader081.
''' </summary>
Friend NotInheritable Class InputReader083
    Friend Shared Function Read(o As Last) As Double
        Return o.IGConcaveOffsetLateralVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGConcaveOffsetLateralVerticalMult
    End Function
End Class

''' <summary>
''' Vertical counterpart of InputReader082.
''' </summary>
Friend NotInheritable Class InputReader084
    Friend Shared Function Read(o As Last) As Double
        Return o.IGConcaveOffsetMedialVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IGConcaveOffsetMedialVerticalMult
    End Function
End Class

''' <summary>
''' Ends the IG Mult run; AIGlBottom, read by InputReader156, is a separate member that has no Mult
''' suffix and has l in place of m.
''' </summary>
Friend NotInheritable Class InputReader085
    Friend Shared Function Read(o As Last) As Double
        Return o.AIGmBottomMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AIGmBottomMult
    End Function
End Class

''' <summary>
''' InputReader086 to InputReader096 repeat the order of InputReader075 to InputReader085 with
''' WG-named properties, so matching classes sit eleven numbers apart.
''' </summary>
Friend NotInheritable Class InputReader086
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirthConcaveAngleLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthConcaveAngleLateralMult
    End Function
End Class

''' <summary>
''' Eleven places after InputReader076, its IG counterpart.
''' </summary>
Friend NotInheritable Class InputReader087
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirthConcaveAngleMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthConcaveAngleMedialMult
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader077.
''' </summary>
Friend NotInheritable Class InputReader088
    Friend Shared Function Read(o As Last) As Double
        Return o.WGCmQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGCmQzMult
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader078.
''' </summary>
Friend NotInheritable Class InputReader089
    Friend Shared Function Read(o As Last) As Double
        Return o.WGClQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGClQzMult
    End Function
End Class

''' <summary>
''' SWmMult here and SW2mMult in InputReader101 are separate; the 2 selects a different member.
''' </summary>
Friend NotInheritable Class InputReader090
    Friend Shared Function Read(o As Last) As Double
        Return o.SWmMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SWmMult
    End Function
End Class

''' <summary>
''' Partner of InputReader090, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader091
    Friend Shared Function Read(o As Last) As Double
        Return o.SWlMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SWlMult
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader081, eleven classes earlier.
''' </summary>
Friend NotInheritable Class InputReader092
    Friend Shared Function Read(o As Last) As Double
        Return o.WGConcaveOffsetLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGConcaveOffsetLateralMult
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader082.
''' </summary>
Friend NotInheritable Class InputReader093
    Friend Shared Function Read(o As Last) As Double
        Return o.WGConcaveOffsetMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGConcaveOffsetMedialMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader092.
''' </summary>
Friend NotInheritable Class InputReader094
    Friend Shared Function Read(o As Last) As Double
        Return o.WGConcaveOffsetLateralVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGConcaveOffsetLateralVerticalMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader093.
''' </summary>
Friend NotInheritable Class InputReader095
    Friend Shared Function Read(o As Last) As Double
        Return o.WGConcaveOffsetMedialVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGConcaveOffsetMedialVerticalMult
    End Function
End Class

''' <summary>
''' Ends the WG Mult run; AWGlBottom in InputReader161 is a separate member with no Mult suffix.
''' </summary>
Friend NotInheritable Class InputReader096
    Friend Shared Function Read(o As Last) As Double
        Return o.AWGmBottomMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AWGmBottomMult
    End Function
End Class

''' <summary>
''' InputReader097 to InputReader107 repeat the same eleven-class order with Waist2Girth and W2G
''' names; for example, InputReader075, InputReader086 and InputReader097 each read the
''' ConcaveAngleLateral property of their group.
''' </summary>
Friend NotInheritable Class InputReader097
    Friend Shared Function Read(o As Last) As Double
        Return o.Waist2GirthConcaveAngleLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Waist2GirthConcaveAngleLateralMult
    End Function
End Class

''' <summary>
''' Medial partner of InputReader097.
''' </summary>
Friend NotInheritable Class InputReader098
    Friend Shared Function Read(o As Last) As Double
        Return o.Waist2GirthConcaveAngleMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Waist2GirthConcaveAngleMedialMult
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader088.
''' </summary>
Friend NotInheritable Class InputReader099
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCmQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GCmQzMult
    End Function
End Class

''' <summary>
''' Partner of InputReader099, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader100
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GClQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GClQzMult
    End Function
End Class

''' <summary>
''' Counterpart of InputReader090 for the member with 2 in its name.
''' </summary>
Friend NotInheritable Class InputReader101
    Friend Shared Function Read(o As Last) As Double
        Return o.SW2mMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SW2mMult
    End Function
End Class

''' <summary>
''' Partner of InputReader101, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader102
    Friend Shared Function Read(o As Last) As Double
        Return o.SW2lMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.SW2lMult
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader092.
''' </summary>
Friend NotInheritable Class InputReader103
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GConcaveOffsetLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GConcaveOffsetLateralMult
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader093.
''' </summary>
Friend NotInheritable Class InputReader104
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GConcaveOffsetMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GConcaveOffsetMedialMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader103.
''' </summary>
Friend NotInheritable Class InputReader105
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GConcaveOffsetLateralVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GConcaveOffsetLateralVerticalMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader104.
''' </summary>
Friend NotInheritable Class InputReader106
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GConcaveOffsetMedialVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.W2GConcaveOffsetMedialVerticalMult
    End Function
End Class

''' <summary>
''' Ends the W2G Mult run; AW2GlBottom in InputReader166 is a different member.
''' </summary>
Friend NotInheritable Class InputReader107
    Friend Shared Function Read(o As Last) As Double
        Return o.AW2GmBottomMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AW2GmBottomMult
    End Function
End Class

''' <summary>
''' InputReader108 to InputReader113 cover the HG group, which has no concave-angle or S-prefixed
''' readers in this Mult run, so its numbering does not follow the eleven-class step.
''' </summary>
Friend NotInheritable Class InputReader108
    Friend Shared Function Read(o As Last) As Double
        Return o.HGCmQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGCmQzMult
    End Function
End Class

''' <summary>
''' Partner of InputReader108, with l in place of m.
''' </summary>
Friend NotInheritable Class InputReader109
    Friend Shared Function Read(o As Last) As Double
        Return o.HGClQzMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGClQzMult
    End Function
End Class

''' <summary>
''' HG counterpart of the offset read by InputReader103.
''' </summary>
Friend NotInheritable Class InputReader110
    Friend Shared Function Read(o As Last) As Double
        Return o.HGConcaveOffsetLateralMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGConcaveOffsetLateralMult
    End Function
End Class

''' <summary>
''' Medial partner of InputReader110.
''' </summary>
Friend NotInheritable Class InputReader111
    Friend Shared Function Read(o As Last) As Double
        Return o.HGConcaveOffsetMedialMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGConcaveOffsetMedialMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader110.
''' </summary>
Friend NotInheritable Class InputReader112
    Friend Shared Function Read(o As Last) As Double
        Return o.HGConcaveOffsetLateralVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGConcaveOffsetLateralVerticalMult
    End Function
End Class

''' <summary>
''' Vertical form of the property read by InputReader111, and the last Mult reader of the concave
''' groups.
''' </summary>
Friend NotInheritable Class InputReader113
    Friend Shared Function Read(o As Last) As Double
        Return o.HGConcaveOffsetMedialVerticalMult
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HGConcaveOffsetMedialVerticalMult
    End Function
End Class

''' <summary>
''' No class in this file reads an InstepGirth property without the Alt suffix.
''' </summary>
Friend NotInheritable Class InputReader114
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthAlt
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirthAlt
    End Function
End Class

''' <summary>
''' Like every reader in this file, it neither caches nor validates the value it returns.
''' </summary>
Friend NotInheritable Class InputReader115
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirthHeight
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallGirthHeight
    End Function
End Class

''' <summary>
''' Reads the girth itself, while InputReader055, InputReader062 and InputReader192 read allowances
''' tied to the same name.
''' </summary>
Friend NotInheritable Class InputReader116
    Friend Shared Function Read(o As Last) As Double
        Return o.Waist2Girth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Waist2Girth
    End Function
End Class

''' <summary>
''' The allowance readers InputReader181 and InputReader182 return separate values and are not
''' combined with this one.
''' </summary>
Friend NotInheritable Class InputReader117
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallHeelWidth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallHeelWidth
    End Function
End Class

''' <summary>
''' Independent of MedialBallWidthPerp, which InputReader119 reads.
''' </summary>
Friend NotInheritable Class InputReader118
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallBallWidth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class

''' <summary>
''' A separate member from OverallBallWidth; these readers neither combine nor compare the two.
''' </summary>
Friend NotInheritable Class InputReader119
    Friend Shared Function Read(o As Last) As Double
        Return o.MedialBallWidthPerp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MedialBallWidthPerp
    End Function
End Class

''' <summary>
''' The value is returned as stored, with no conversion between percent and fraction, so a stored 5
''' comes back as 5.
''' </summary>
Friend NotInheritable Class InputReader120
    Friend Shared Function Read(o As Last) As Double
        Return o.MedialSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MedialSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
End Class

''' <summary>
''' Lateral counterpart of InputReader120, read independently.
''' </summary>
Friend NotInheritable Class InputReader121
    Friend Shared Function Read(o As Last) As Double
        Return o.LateralSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LateralSurfacingCurveMaxPercentOfBallGirthToMove
    End Function
End Class

''' <summary>
''' The declared return type delivers this value as a Double, and any rounding to a whole style
''' number is left to the caller.
''' </summary>
Friend NotInheritable Class InputReader122
    Friend Shared Function Read(o As Last) As Double
        Return o.ToeStyleNumber
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeStyleNumber
    End Function
End Class

''' <summary>
''' No default is substituted if the property is zero; the value goes back as read.
''' </summary>
Friend NotInheritable Class InputReader123
    Friend Shared Function Read(o As Last) As Double
        Return o.OHc
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OHc
    End Function
End Class

''' <summary>
''' Separate from ArchLengthMult, which InputReader018 reads.
''' </summary>
Friend NotInheritable Class InputReader124
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallArchLength
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallArchLength
    End Function
End Class

''' <summary>
''' Most classes from here to InputReader142 read CPp-suffixed properties, several of them in medial
''' and lateral pairs.
''' </summary>
Friend NotInheritable Class InputReader125
    Friend Shared Function Read(o As Last) As Double
        Return o.CApxzCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApxzCPp
    End Function
End Class

''' <summary>
''' CApmCPp here and CAplCPp in the next class differ by one letter.
''' </summary>
Friend NotInheritable Class InputReader126
    Friend Shared Function Read(o As Last) As Double
        Return o.CApmCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApmCPp
    End Function
End Class

''' <summary>
''' Partner of InputReader126.
''' </summary>
Friend NotInheritable Class InputReader127
    Friend Shared Function Read(o As Last) As Double
        Return o.CAplCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAplCPp
    End Function
End Class

''' <summary>
''' HmHf here and HcHf in the next class sit among the CPp readers without that suffix; HlHfMult,
''' read by InputReader020, is yet another member.
''' </summary>
Friend NotInheritable Class InputReader128
    Friend Shared Function Read(o As Last) As Double
        Return o.HmHf
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HmHf
    End Function
End Class

''' <summary>
''' Partner of InputReader128, with c in place of m.
''' </summary>
Friend NotInheritable Class InputReader129
    Friend Shared Function Read(o As Last) As Double
        Return o.HcHf
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HcHf
    End Function
End Class

''' <summary>
''' CHMxyCPp here and CHlxyCPp in the next class are separate members; because Visual Basic ignores
''' case in names, only the letters, not their case, tell them apart.
''' </summary>
Friend NotInheritable Class InputReader130
    Friend Shared Function Read(o As Last) As Double
        Return o.CHMxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHMxyCPp
    End Function
End Class

''' <summary>
''' Partner of InputReader130.
''' </summary>
Friend NotInheritable Class InputReader131
    Friend Shared Function Read(o As Last) As Double
        Return o.CHlxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHlxyCPp
    End Function
End Class

''' <summary>
''' InputReader132 to InputReader135 read four CA xyCPp members that differ in their m or l and p or
''' a letters.
''' </summary>
Friend NotInheritable Class InputReader132
    Friend Shared Function Read(o As Last) As Double
        Return o.CAmpxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmpxyCPp
    End Function
End Class

''' <summary>
''' Variant of the member read by InputReader132, with a in place of p.
''' </summary>
Friend NotInheritable Class InputReader133
    Friend Shared Function Read(o As Last) As Double
        Return o.CAmaxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmaxyCPp
    End Function
End Class

''' <summary>
''' The l counterpart of InputReader132.
''' </summary>
Friend NotInheritable Class InputReader134
    Friend Shared Function Read(o As Last) As Double
        Return o.CAlpxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlpxyCPp
    End Function
End Class

''' <summary>
''' The l counterpart of InputReader133.
''' </summary>
Friend NotInheritable Class InputReader135
    Friend Shared Function Read(o As Last) As Double
        Return o.CAlaxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlaxyCPp
    End Function
End Class

''' <summary>
''' CTmxyCPp here and CTlxyCPp in the next class are separate members.
''' </summary>
Friend NotInheritable Class InputReader136
    Friend Shared Function Read(o As Last) As Double
        Return o.CTmxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmxyCPp
    End Function
End Class

''' <summary>
''' Partner of InputReader136.
''' </summary>
Friend NotInheritable Class InputReader137
    Friend Shared Function Read(o As Last) As Double
        Return o.CTlxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlxyCPp
    End Function
End Class

''' <summary>
''' Adds the letter a to the name read by InputReader136, and so reads a separate member.
''' </summary>
Friend NotInheritable Class InputReader138
    Friend Shared Function Read(o As Last) As Double
        Return o.CTmaxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmaxyCPp
    End Function
End Class

''' <summary>
''' Adds the letter a to the name read by InputReader137.
''' </summary>
Friend NotInheritable Class InputReader139
    Friend Shared Function Read(o As Last) As Double
        Return o.CTlaxyCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlaxyCPp
    End Function
End Class

''' <summary>
''' InputReader140 to InputReader143 read the four CLTC members; only the first three offer
''' GetValue.
''' </summary>
Friend NotInheritable Class InputReader140
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTCmpCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmpCPp
    End Function
End Class

''' <summary>
''' Second of the four CLTC readers.
''' </summary>
Friend NotInheritable Class InputReader141
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTCmaCPp
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmaCPp
    End Function
End Class

''' <summary>
''' Last class that has both Read and GetValue.
''' </summary>
Friend NotInheritable Class InputReader142
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTClpCPp
    End Function
    ''' <summary>
    ''' This is the final GetValue in the file; a caller moving to a later class must switch to
    ''' Read.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTClpCPp
    End Function
End Class

''' <summary>
''' Read is the only member here, so code that calls GetValue on this class does not compile; the
''' same holds for every class up to InputReader192.
''' </summary>
Friend NotInheritable Class InputReader143
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTClaCPp
    End Function
End Class

''' <summary>
''' InputReader144 to InputReader147 read the four CAST members in the same order as the CLTC
''' readers above.
''' </summary>
Friend NotInheritable Class InputReader144
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmpCPp
    End Function
End Class

''' <summary>
''' Second CAST reader, offering Read only.
''' </summary>
Friend NotInheritable Class InputReader145
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmaCPp
    End Function
End Class

''' <summary>
''' Third CAST reader.
''' </summary>
Friend NotInheritable Class InputReader146
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTClpCPp
    End Function
End Class

''' <summary>
''' Fourth CAST reader, matching the place of InputReader143 in the CLTC group.
''' </summary>
Friend NotInheritable Class InputReader147
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTClaCPp
    End Function
End Class

''' <summary>
''' The ratio is returned as stored; no division happens here, so this class cannot raise a
''' divide-by-zero.
''' </summary>
Friend NotInheritable Class InputReader148
    Friend Shared Function Read(o As Last) As Double
        Return o.MPJ1sQzRatio
    End Function
End Class

''' <summary>
''' The result depends only on the Last passed in.
''' </summary>
Friend NotInheritable Class InputReader149
    Friend Shared Function Read(o As Last) As Double
        Return o.AOGMcMp
    End Function
End Class

''' <summary>
''' BGCdmsCPs here and BGCdlsCPs in the next class differ in one letter and end in CPs, not the CPp
''' used by InputReader125 onward.
''' </summary>
Friend NotInheritable Class InputReader150
    Friend Shared Function Read(o As Last) As Double
        Return o.BGCdmsCPs
    End Function
End Class

''' <summary>
''' Partner of InputReader150.
''' </summary>
Friend NotInheritable Class InputReader151
    Friend Shared Function Read(o As Last) As Double
        Return o.BGCdlsCPs
    End Function
End Class

''' <summary>
''' InputReader152 to InputReader156 start a five-class pattern that InputReader157 to
''' InputReader161 and InputReader162 to InputReader166 repeat, so matching classes sit five numbers
''' apart.
''' </summary>
Friend NotInheritable Class InputReader152
    Friend Shared Function Read(o As Last) As Double
        Return o.IGCdmsCPi
    End Function
End Class

''' <summary>
''' The ACPt form of the member read by InputReader152.
''' </summary>
Friend NotInheritable Class InputReader153
    Friend Shared Function Read(o As Last) As Double
        Return o.IGCdmsACPt
    End Function
End Class

''' <summary>
''' The l counterpart of InputReader152.
''' </summary>
Friend NotInheritable Class InputReader154
    Friend Shared Function Read(o As Last) As Double
        Return o.IGCdlsCPi
    End Function
End Class

''' <summary>
''' The l counterpart of InputReader153.
''' </summary>
Friend NotInheritable Class InputReader155
    Friend Shared Function Read(o As Last) As Double
        Return o.IGCdlsACPt
    End Function
End Class

''' <summary>
''' A member without the Mult suffix, separate from AIGmBottomMult, which InputReader085 reads.
''' </summary>
Friend NotInheritable Class InputReader156
    Friend Shared Function Read(o As Last) As Double
        Return o.AIGlBottom
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader152, five places later.
''' </summary>
Friend NotInheritable Class InputReader157
    Friend Shared Function Read(o As Last) As Double
        Return o.WGCdmsCPi
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader153.
''' </summary>
Friend NotInheritable Class InputReader158
    Friend Shared Function Read(o As Last) As Double
        Return o.WGCdmsACPt
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader154.
''' </summary>
Friend NotInheritable Class InputReader159
    Friend Shared Function Read(o As Last) As Double
        Return o.WGCdlsCPi
    End Function
End Class

''' <summary>
''' WG counterpart of InputReader155.
''' </summary>
Friend NotInheritable Class InputReader160
    Friend Shared Function Read(o As Last) As Double
        Return o.WGCdlsACPt
    End Function
End Class

''' <summary>
''' Separate from AWGmBottomMult, which InputReader096 reads.
''' </summary>
Friend NotInheritable Class InputReader161
    Friend Shared Function Read(o As Last) As Double
        Return o.AWGlBottom
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader157.
''' </summary>
Friend NotInheritable Class InputReader162
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCdmsCPi
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader158.
''' </summary>
Friend NotInheritable Class InputReader163
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCdmsACPt
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader159.
''' </summary>
Friend NotInheritable Class InputReader164
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCdlsCPi
    End Function
End Class

''' <summary>
''' W2G counterpart of InputReader160.
''' </summary>
Friend NotInheritable Class InputReader165
    Friend Shared Function Read(o As Last) As Double
        Return o.W2GCdlsACPt
    End Function
End Class

''' <summary>
''' Separate from AW2GmBottomMult, which InputReader107 reads.
''' </summary>
Friend NotInheritable Class InputReader166
    Friend Shared Function Read(o As Last) As Double
        Return o.AW2GlBottom
    End Function
End Class

''' <summary>
''' HeelGirthConcaveAngleLateral has no Medial partner among these readers, unlike the InstepGirth
''' and WaistGirth groups.
''' </summary>
Friend NotInheritable Class InputReader167
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelGirthConcaveAngleLateral
    End Function
End Class

''' <summary>
''' HG counterpart of InputReader152.
''' </summary>
Friend NotInheritable Class InputReader168
    Friend Shared Function Read(o As Last) As Double
        Return o.HGCdmsCPi
    End Function
End Class

''' <summary>
''' HG counterpart of InputReader153.
''' </summary>
Friend NotInheritable Class InputReader169
    Friend Shared Function Read(o As Last) As Double
        Return o.HGCdmsACPt
    End Function
End Class

''' <summary>
''' HG counterpart of InputReader154.
''' </summary>
Friend NotInheritable Class InputReader170
    Friend Shared Function Read(o As Last) As Double
        Return o.HGCdlsCPi
    End Function
End Class

''' <summary>
''' HG counterpart of InputReader155.
''' </summary>
Friend NotInheritable Class InputReader171
    Friend Shared Function Read(o As Last) As Double
        Return o.HGCdlsACPt
    End Function
End Class

''' <summary>
''' Unlike AIGlBottom, AWGlBottom and AW2GlBottom, this member has m rather than l, and each name
''' must be used as it stands.
''' </summary>
Friend NotInheritable Class InputReader172
    Friend Shared Function Read(o As Last) As Double
        Return o.AHGmBottom
    End Function
End Class

''' <summary>
''' The declared return type makes this value a Double, so any comparison a caller makes is done on
''' that Double.
''' </summary>
Friend NotInheritable Class InputReader173
    Friend Shared Function Read(o As Last) As Double
        Return o.FeatherEdgeType
    End Function
End Class

''' <summary>
''' Read on each call, with no default for zero.
''' </summary>
Friend NotInheritable Class InputReader174
    Friend Shared Function Read(o As Last) As Double
        Return o.RailRecess
    End Function
End Class

''' <summary>
''' No interpolation happens in this class; it only returns the property as a Double.
''' </summary>
Friend NotInheritable Class InputReader175
    Friend Shared Function Read(o As Last) As Double
        Return o.Roll4PointInterpolationPoster
    End Function
End Class

''' <summary>
''' The value is returned as stored, so a stored 50 comes back as 50, not 0.5.
''' </summary>
Friend NotInheritable Class InputReader176
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchPlanePositionPercentage
    End Function
End Class

''' <summary>
''' InsertDepth here and InsertDepthAtToe in the next class are separate members.
''' </summary>
Friend NotInheritable Class InputReader177
    Friend Shared Function Read(o As Last) As Double
        Return o.InsertDepth
    End Function
End Class

''' <summary>
''' Partner of InputReader177.
''' </summary>
Friend NotInheritable Class InputReader178
    Friend Shared Function Read(o As Last) As Double
        Return o.InsertDepthAtToe
    End Function
End Class

''' <summary>
''' Only the X member is read here; no Y or Z reader for it appears in this file.
''' </summary>
Friend NotInheritable Class InputReader179
    Friend Shared Function Read(o As Last) As Double
        Return o.LastBackCurvatureX
    End Function
End Class

''' <summary>
''' InputReader180 to InputReader192 each read one Allowance member on its own, and none adds an
''' allowance to a measurement.
''' </summary>
Friend NotInheritable Class InputReader180
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceLengthSock
    End Function
End Class

''' <summary>
''' InputReader181 and InputReader182 read two separate heel-width allowances.
''' </summary>
Friend NotInheritable Class InputReader181
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceHeelWidth
    End Function
End Class

''' <summary>
''' Partner of InputReader181 for the Space form.
''' </summary>
Friend NotInheritable Class InputReader182
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceHeelWidthSpace
    End Function
End Class

''' <summary>
''' The sock allowance for ball width; the ball-girth allowances are read by InputReader185 and
''' InputReader186.
''' </summary>
Friend NotInheritable Class InputReader183
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallWidthSock
    End Function
End Class

''' <summary>
''' The angle allowance is returned as held, with no unit change.
''' </summary>
Friend NotInheritable Class InputReader184
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallLineAngle
    End Function
End Class

''' <summary>
''' The sock form; the next class reads the feather-edge form.
''' </summary>
Friend NotInheritable Class InputReader185
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirthSock
    End Function
End Class

''' <summary>
''' Partner of InputReader185.
''' </summary>
Friend NotInheritable Class InputReader186
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirthFeatherEdge
    End Function
End Class

''' <summary>
''' InputReader187 and InputReader188 mirror InputReader185 and InputReader186 for the instep girth.
''' </summary>
Friend NotInheritable Class InputReader187
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthSock
    End Function
End Class

''' <summary>
''' Partner of InputReader187.
''' </summary>
Friend NotInheritable Class InputReader188
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceInstepGirthFeatherEdge
    End Function
End Class

''' <summary>
''' InputReader189 to InputReader191 read three separate waist-girth allowances.
''' </summary>
Friend NotInheritable Class InputReader189
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaistGirth
    End Function
End Class

''' <summary>
''' The SockLining form, separate from the Waist2Girth SockLining member that InputReader055 reads.
''' </summary>
Friend NotInheritable Class InputReader190
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaistGirthSockLining
    End Function
End Class

''' <summary>
''' The Fillup form of the waist-girth allowance.
''' </summary>
Friend NotInheritable Class InputReader191
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaistGirthFillup
    End Function
End Class

''' <summary>
''' Last reader in the file; with InputReader055 and InputReader062 it covers the three Waist2Girth
''' allowance members read here.
''' </summary>
Friend NotInheritable Class InputReader192
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceWaist2GirthSock
    End Function
End Class
