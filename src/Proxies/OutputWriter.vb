''' <summary>
''' Writes individual Double measurements and shape parameters into a Last, one static class per
''' property, so a caller picks the target by choosing the class. Every Write assigns its value
''' straight to one property, replacing the earlier value, with no conversion, range check or
''' rounding in this code. The classes share no state and need no call order among themselves.
''' OutputWriter066 sets the ToeWallCurveExitAngleHl that OffsetXSource reads back.
''' </summary>
Friend NotInheritable Class OutputWriter001
    ''' <summary>
    ''' Stores the value as given in CAStLength.
    ''' </summary>
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAStLength = value
    End Sub
End Class

''' <summary>
''' Writes CAStWidth, alongside the length and height writers.
''' </summary>
Friend NotInheritable Class OutputWriter002
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAStWidth = value
    End Sub
End Class

''' <summary>
''' Writes CAStHeight, the third of the CASt size values.
''' </summary>
Friend NotInheritable Class OutputWriter003
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAStHeight = value
    End Sub
End Class

''' <summary>
''' Sets CAStForwardOffset from the value given.
''' </summary>
Friend NotInheritable Class OutputWriter004
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAStForwardOffset = value
    End Sub
End Class

''' <summary>
''' Sets CAStMedialOffset, the companion of the forward offset.
''' </summary>
Friend NotInheritable Class OutputWriter005
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAStMedialOffset = value
    End Sub
End Class

''' <summary>
''' Stores BallGirth; writer 114 sets BallGirthAlt separately.
''' </summary>
Friend NotInheritable Class OutputWriter006
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallGirth = value
    End Sub
End Class

''' <summary>
''' Stores InstepGirth; InstepGirthHeight has writer 115.
''' </summary>
Friend NotInheritable Class OutputWriter007
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirth = value
    End Sub
End Class

''' <summary>
''' Stores WaistGirth; WaistGirthAlt uses writer 116.
''' </summary>
Friend NotInheritable Class OutputWriter008
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
End Class

''' <summary>
''' Stores ArchGirth; ArchGirthAlt uses writer 117.
''' </summary>
Friend NotInheritable Class OutputWriter009
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchGirth = value
    End Sub
End Class

''' <summary>
''' Overwrites HeelWidth with the value given.
''' </summary>
Friend NotInheritable Class OutputWriter010
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelWidth = value
    End Sub
End Class

''' <summary>
''' Overwrites BallWidth; the perpendicular variants use writers 118 to 120.
''' </summary>
Friend NotInheritable Class OutputWriter011
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallWidth = value
    End Sub
End Class

''' <summary>
''' Overwrites HeelHeight with the value given.
''' </summary>
Friend NotInheritable Class OutputWriter012
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelHeight = value
    End Sub
End Class

''' <summary>
''' Sets ThongGrooveWidth on the Last.
''' </summary>
Friend NotInheritable Class OutputWriter013
    Friend Shared Sub Write(o As Last, value As Double)
        o.ThongGrooveWidth = value
    End Sub
End Class

''' <summary>
''' Sets FrontalDistanceFromCentralAxis unchanged.
''' </summary>
Friend NotInheritable Class OutputWriter014
    Friend Shared Sub Write(o As Last, value As Double)
        o.FrontalDistanceFromCentralAxis = value
    End Sub
End Class

''' <summary>
''' Sets SagittalDistanceFromMPJ1S unchanged.
''' </summary>
Friend NotInheritable Class OutputWriter015
    Friend Shared Sub Write(o As Last, value As Double)
        o.SagittalDistanceFromMPJ1S = value
    End Sub
End Class

''' <summary>
''' Sets ChopToeDistance; ChopToeAngle has writer 123.
''' </summary>
Friend NotInheritable Class OutputWriter016
    Friend Shared Sub Write(o As Last, value As Double)
        o.ChopToeDistance = value
    End Sub
End Class

''' <summary>
''' Sets WedgeAngle as passed.
''' </summary>
Friend NotInheritable Class OutputWriter017
    Friend Shared Sub Write(o As Last, value As Double)
        o.WedgeAngle = value
    End Sub
End Class

''' <summary>
''' Sets HeelSeatLength as passed.
''' </summary>
Friend NotInheritable Class OutputWriter018
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelSeatLength = value
    End Sub
End Class

''' <summary>
''' Sets HeelSeatDrop, beside HeelSeatLength.
''' </summary>
Friend NotInheritable Class OutputWriter019
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelSeatDrop = value
    End Sub
End Class

''' <summary>
''' Sets ToeSpring as passed.
''' </summary>
Friend NotInheritable Class OutputWriter020
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToeSpring = value
    End Sub
End Class

''' <summary>
''' Sets ArchLength; MedialArchLength uses writer 125.
''' </summary>
Friend NotInheritable Class OutputWriter021
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchLength = value
    End Sub
End Class

''' <summary>
''' Sets InstepLength as passed.
''' </summary>
Friend NotInheritable Class OutputWriter022
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepLength = value
    End Sub
End Class

''' <summary>
''' Assigns HlHf directly.
''' </summary>
Friend NotInheritable Class OutputWriter023
    Friend Shared Sub Write(o As Last, value As Double)
        o.HlHf = value
    End Sub
End Class

''' <summary>
''' Assigns MlMlc directly.
''' </summary>
Friend NotInheritable Class OutputWriter024
    Friend Shared Sub Write(o As Last, value As Double)
        o.MlMlc = value
    End Sub
End Class

''' <summary>
''' Assigns MmMmc directly.
''' </summary>
Friend NotInheritable Class OutputWriter025
    Friend Shared Sub Write(o As Last, value As Double)
        o.MmMmc = value
    End Sub
End Class

''' <summary>
''' Assigns TlTlc directly.
''' </summary>
Friend NotInheritable Class OutputWriter026
    Friend Shared Sub Write(o As Last, value As Double)
        o.TlTlc = value
    End Sub
End Class

''' <summary>
''' Assigns TmTmc directly.
''' </summary>
Friend NotInheritable Class OutputWriter027
    Friend Shared Sub Write(o As Last, value As Double)
        o.TmTmc = value
    End Sub
End Class

''' <summary>
''' Assigns IlIc directly.
''' </summary>
Friend NotInheritable Class OutputWriter028
    Friend Shared Sub Write(o As Last, value As Double)
        o.IlIc = value
    End Sub
End Class

''' <summary>
''' Assigns ImIc directly.
''' </summary>
Friend NotInheritable Class OutputWriter029
    Friend Shared Sub Write(o As Last, value As Double)
        o.ImIc = value
    End Sub
End Class

''' <summary>
''' Assigns HeelAxisAngle directly.
''' </summary>
Friend NotInheritable Class OutputWriter030
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelAxisAngle = value
    End Sub
End Class

''' <summary>
''' Assigns Poffset directly.
''' </summary>
Friend NotInheritable Class OutputWriter031
    Friend Shared Sub Write(o As Last, value As Double)
        o.Poffset = value
    End Sub
End Class

''' <summary>
''' First of ten A-prefixed values, writers 032 to 041: AHm.
''' </summary>
Friend NotInheritable Class OutputWriter032
    Friend Shared Sub Write(o As Last, value As Double)
        o.AHm = value
    End Sub
End Class

''' <summary>
''' Assigns AHl, beside AHm.
''' </summary>
Friend NotInheritable Class OutputWriter033
    Friend Shared Sub Write(o As Last, value As Double)
        o.AHl = value
    End Sub
End Class

''' <summary>
''' Assigns AIm.
''' </summary>
Friend NotInheritable Class OutputWriter034
    Friend Shared Sub Write(o As Last, value As Double)
        o.AIm = value
    End Sub
End Class

''' <summary>
''' Assigns AIl, beside AIm.
''' </summary>
Friend NotInheritable Class OutputWriter035
    Friend Shared Sub Write(o As Last, value As Double)
        o.AIl = value
    End Sub
End Class

''' <summary>
''' Assigns AMm; AMm2 has writer 047.
''' </summary>
Friend NotInheritable Class OutputWriter036
    Friend Shared Sub Write(o As Last, value As Double)
        o.AMm = value
    End Sub
End Class

''' <summary>
''' Assigns AMl; AMl2 has writer 051.
''' </summary>
Friend NotInheritable Class OutputWriter037
    Friend Shared Sub Write(o As Last, value As Double)
        o.AMl = value
    End Sub
End Class

''' <summary>
''' Assigns ATm; ATmEnd has writer 048.
''' </summary>
Friend NotInheritable Class OutputWriter038
    Friend Shared Sub Write(o As Last, value As Double)
        o.ATm = value
    End Sub
End Class

''' <summary>
''' Assigns ATl; ATlEnd has writer 052.
''' </summary>
Friend NotInheritable Class OutputWriter039
    Friend Shared Sub Write(o As Last, value As Double)
        o.ATl = value
    End Sub
End Class

''' <summary>
''' Assigns AQl.
''' </summary>
Friend NotInheritable Class OutputWriter040
    Friend Shared Sub Write(o As Last, value As Double)
        o.AQl = value
    End Sub
End Class

''' <summary>
''' Assigns AQm, the last of the ten.
''' </summary>
Friend NotInheritable Class OutputWriter041
    Friend Shared Sub Write(o As Last, value As Double)
        o.AQm = value
    End Sub
End Class

''' <summary>
''' Sets TmxyCornerX; its Y follows in writer 043.
''' </summary>
Friend NotInheritable Class OutputWriter042
    Friend Shared Sub Write(o As Last, value As Double)
        o.TmxyCornerX = value
    End Sub
End Class

''' <summary>
''' Sets TmxyCornerY, the Y partner of writer 042.
''' </summary>
Friend NotInheritable Class OutputWriter043
    Friend Shared Sub Write(o As Last, value As Double)
        o.TmxyCornerY = value
    End Sub
End Class

''' <summary>
''' Sets TlxyCornerX; its Y follows in writer 045.
''' </summary>
Friend NotInheritable Class OutputWriter044
    Friend Shared Sub Write(o As Last, value As Double)
        o.TlxyCornerX = value
    End Sub
End Class

''' <summary>
''' Sets TlxyCornerY, the Y partner of writer 044.
''' </summary>
Friend NotInheritable Class OutputWriter045
    Friend Shared Sub Write(o As Last, value As Double)
        o.TlxyCornerY = value
    End Sub
End Class

''' <summary>
''' Sets MmxyArcRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter046
    Friend Shared Sub Write(o As Last, value As Double)
        o.MmxyArcRad = value
    End Sub
End Class

''' <summary>
''' Sets AMm2, a separate property from AMm.
''' </summary>
Friend NotInheritable Class OutputWriter047
    Friend Shared Sub Write(o As Last, value As Double)
        o.AMm2 = value
    End Sub
End Class

''' <summary>
''' Sets ATmEnd, a separate property from ATm.
''' </summary>
Friend NotInheritable Class OutputWriter048
    Friend Shared Sub Write(o As Last, value As Double)
        o.ATmEnd = value
    End Sub
End Class

''' <summary>
''' Sets TmxyCornerFilletRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter049
    Friend Shared Sub Write(o As Last, value As Double)
        o.TmxyCornerFilletRad = value
    End Sub
End Class

''' <summary>
''' Sets MlxyArcRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter050
    Friend Shared Sub Write(o As Last, value As Double)
        o.MlxyArcRad = value
    End Sub
End Class

''' <summary>
''' Sets AMl2, a separate property from AMl.
''' </summary>
Friend NotInheritable Class OutputWriter051
    Friend Shared Sub Write(o As Last, value As Double)
        o.AMl2 = value
    End Sub
End Class

''' <summary>
''' Sets ATlEnd, a separate property from ATl.
''' </summary>
Friend NotInheritable Class OutputWriter052
    Friend Shared Sub Write(o As Last, value As Double)
        o.ATlEnd = value
    End Sub
End Class

''' <summary>
''' Sets TlxyCornerFilletRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter053
    Friend Shared Sub Write(o As Last, value As Double)
        o.TlxyCornerFilletRad = value
    End Sub
End Class

''' <summary>
''' Sets CLTWmCornerX; its Y is writer 055.
''' </summary>
Friend NotInheritable Class OutputWriter054
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWmCornerX = value
    End Sub
End Class

''' <summary>
''' Sets CLTWmCornerY, the Y partner of writer 054.
''' </summary>
Friend NotInheritable Class OutputWriter055
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWmCornerY = value
    End Sub
End Class

''' <summary>
''' Sets CLTWlCornerX; its Y is writer 057.
''' </summary>
Friend NotInheritable Class OutputWriter056
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWlCornerX = value
    End Sub
End Class

''' <summary>
''' Sets CLTWlCornerY, the Y partner of writer 056.
''' </summary>
Friend NotInheritable Class OutputWriter057
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWlCornerY = value
    End Sub
End Class

''' <summary>
''' Sets TaxyPointFilletRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter058
    Friend Shared Sub Write(o As Last, value As Double)
        o.TaxyPointFilletRad = value
    End Sub
End Class

''' <summary>
''' Sets CLTWPointedToeRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter059
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWPointedToeRad = value
    End Sub
End Class

''' <summary>
''' Sets CLTWSquareToeMedialRad as passed.
''' </summary>
Friend NotInheritable Class OutputWriter060
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWSquareToeMedialRad = value
    End Sub
End Class

''' <summary>
''' Sets CLTWSquareToeLateralRad, beside the medial radius.
''' </summary>
Friend NotInheritable Class OutputWriter061
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTWSquareToeLateralRad = value
    End Sub
End Class

''' <summary>
''' Sets LastTopSwingAngle as passed.
''' </summary>
Friend NotInheritable Class OutputWriter062
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopSwingAngle = value
    End Sub
End Class

''' <summary>
''' Sets LastTopLength; the other LastTop values use writers 069 to 072.
''' </summary>
Friend NotInheritable Class OutputWriter063
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopLength = value
    End Sub
End Class

''' <summary>
''' Sets DorsalAngleAtIP as passed.
''' </summary>
Friend NotInheritable Class OutputWriter064
    Friend Shared Sub Write(o As Last, value As Double)
        o.DorsalAngleAtIP = value
    End Sub
End Class

''' <summary>
''' Sets ToeWallCurveExitAngleVl as passed.
''' </summary>
Friend NotInheritable Class OutputWriter065
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToeWallCurveExitAngleVl = value
    End Sub
End Class

''' <summary>
''' Sets ToeWallCurveExitAngleHl, which OffsetXSource reads.
''' </summary>
Friend NotInheritable Class OutputWriter066
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToeWallCurveExitAngleHl = value
    End Sub
End Class

''' <summary>
''' Sets ToeWallCurveExitAngleVm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter067
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToeWallCurveExitAngleVm = value
    End Sub
End Class

''' <summary>
''' Sets ToeWallCurveExitAngleHm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter068
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToeWallCurveExitAngleHm = value
    End Sub
End Class

''' <summary>
''' Sets LastTopOffset as passed.
''' </summary>
Friend NotInheritable Class OutputWriter069
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopOffset = value
    End Sub
End Class

''' <summary>
''' Sets LastTopWidth as passed.
''' </summary>
Friend NotInheritable Class OutputWriter070
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopWidth = value
    End Sub
End Class

''' <summary>
''' Sets LastTopTransition as passed.
''' </summary>
Friend NotInheritable Class OutputWriter071
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopTransition = value
    End Sub
End Class

''' <summary>
''' Sets LastTopLateralOffset as passed.
''' </summary>
Friend NotInheritable Class OutputWriter072
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastTopLateralOffset = value
    End Sub
End Class

''' <summary>
''' Sets MmRollHeight as passed.
''' </summary>
Friend NotInheritable Class OutputWriter073
    Friend Shared Sub Write(o As Last, value As Double)
        o.MmRollHeight = value
    End Sub
End Class

''' <summary>
''' Sets MlRollHeight, beside MmRollHeight.
''' </summary>
Friend NotInheritable Class OutputWriter074
    Friend Shared Sub Write(o As Last, value As Double)
        o.MlRollHeight = value
    End Sub
End Class

''' <summary>
''' Starts the instep group, writers 075 to 085: InstepGirthConcaveAngleLateral.
''' </summary>
Friend NotInheritable Class OutputWriter075
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthConcaveAngleLateral = value
    End Sub
End Class

''' <summary>
''' Sets InstepGirthConcaveAngleMedial, the medial partner.
''' </summary>
Friend NotInheritable Class OutputWriter076
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Sets IGCmQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter077
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGCmQz = value
    End Sub
End Class

''' <summary>
''' Sets IGClQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter078
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGClQz = value
    End Sub
End Class

''' <summary>
''' Sets SIm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter079
    Friend Shared Sub Write(o As Last, value As Double)
        o.SIm = value
    End Sub
End Class

''' <summary>
''' Sets SIl, beside SIm.
''' </summary>
Friend NotInheritable Class OutputWriter080
    Friend Shared Sub Write(o As Last, value As Double)
        o.SIl = value
    End Sub
End Class

''' <summary>
''' Sets IGConcaveOffsetLateral as passed.
''' </summary>
Friend NotInheritable Class OutputWriter081
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGConcaveOffsetLateral = value
    End Sub
End Class

''' <summary>
''' Sets IGConcaveOffsetMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter082
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGConcaveOffsetMedial = value
    End Sub
End Class

''' <summary>
''' Sets IGConcaveOffsetLateralVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter083
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGConcaveOffsetLateralVertical = value
    End Sub
End Class

''' <summary>
''' Sets IGConcaveOffsetMedialVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter084
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGConcaveOffsetMedialVertical = value
    End Sub
End Class

''' <summary>
''' Sets AIGmBottom, closing the instep group.
''' </summary>
Friend NotInheritable Class OutputWriter085
    Friend Shared Sub Write(o As Last, value As Double)
        o.AIGmBottom = value
    End Sub
End Class

''' <summary>
''' Waist group, writers 086 to 096, follows the instep group's layout.
''' </summary>
Friend NotInheritable Class OutputWriter086
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthConcaveAngleLateral = value
    End Sub
End Class

''' <summary>
''' Sets WaistGirthConcaveAngleMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter087
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Sets WGCmQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter088
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGCmQz = value
    End Sub
End Class

''' <summary>
''' Sets WGClQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter089
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGClQz = value
    End Sub
End Class

''' <summary>
''' Sets SWm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter090
    Friend Shared Sub Write(o As Last, value As Double)
        o.SWm = value
    End Sub
End Class

''' <summary>
''' Sets SWl, beside SWm.
''' </summary>
Friend NotInheritable Class OutputWriter091
    Friend Shared Sub Write(o As Last, value As Double)
        o.SWl = value
    End Sub
End Class

''' <summary>
''' Sets WGConcaveOffsetLateral as passed.
''' </summary>
Friend NotInheritable Class OutputWriter092
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGConcaveOffsetLateral = value
    End Sub
End Class

''' <summary>
''' Sets WGConcaveOffsetMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter093
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGConcaveOffsetMedial = value
    End Sub
End Class

''' <summary>
''' Sets WGConcaveOffsetLateralVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter094
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGConcaveOffsetLateralVertical = value
    End Sub
End Class

''' <summary>
''' Sets WGConcaveOffsetMedialVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter095
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGConcaveOffsetMedialVertical = value
    End Sub
End Class

''' <summary>
''' Sets AWGmBottom, closing the waist group.
''' </summary>
Friend NotInheritable Class OutputWriter096
    Friend Shared Sub Write(o As Last, value As Double)
        o.AWGmBottom = value
    End Sub
End Class

''' <summary>
''' Waist2 group, writers 097 to 107, repeats the waist layout.
''' </summary>
Friend NotInheritable Class OutputWriter097
    Friend Shared Sub Write(o As Last, value As Double)
        o.Waist2GirthConcaveAngleLateral = value
    End Sub
End Class

''' <summary>
''' Sets Waist2GirthConcaveAngleMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter098
    Friend Shared Sub Write(o As Last, value As Double)
        o.Waist2GirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Sets W2GCmQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter099
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GCmQz = value
    End Sub
End Class

''' <summary>
''' Sets W2GClQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter100
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GClQz = value
    End Sub
End Class

''' <summary>
''' Sets SW2m as passed.
''' </summary>
Friend NotInheritable Class OutputWriter101
    Friend Shared Sub Write(o As Last, value As Double)
        o.SW2m = value
    End Sub
End Class

''' <summary>
''' Sets SW2l, beside SW2m.
''' </summary>
Friend NotInheritable Class OutputWriter102
    Friend Shared Sub Write(o As Last, value As Double)
        o.SW2l = value
    End Sub
End Class

''' <summary>
''' Sets W2GConcaveOffsetLateral as passed.
''' </summary>
Friend NotInheritable Class OutputWriter103
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GConcaveOffsetLateral = value
    End Sub
End Class

''' <summary>
''' Sets W2GConcaveOffsetMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter104
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GConcaveOffsetMedial = value
    End Sub
End Class

''' <summary>
''' Sets W2GConcaveOffsetLateralVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter105
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GConcaveOffsetLateralVertical = value
    End Sub
End Class

''' <summary>
''' Sets W2GConcaveOffsetMedialVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter106
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GConcaveOffsetMedialVertical = value
    End Sub
End Class

''' <summary>
''' Sets AW2GmBottom, closing the waist2 group.
''' </summary>
Friend NotInheritable Class OutputWriter107
    Friend Shared Sub Write(o As Last, value As Double)
        o.AW2GmBottom = value
    End Sub
End Class

''' <summary>
''' Heel values begin, writers 108 to 113: HGCmQz.
''' </summary>
Friend NotInheritable Class OutputWriter108
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGCmQz = value
    End Sub
End Class

''' <summary>
''' Sets HGClQz as passed.
''' </summary>
Friend NotInheritable Class OutputWriter109
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGClQz = value
    End Sub
End Class

''' <summary>
''' Sets HGConcaveOffsetLateral as passed.
''' </summary>
Friend NotInheritable Class OutputWriter110
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGConcaveOffsetLateral = value
    End Sub
End Class

''' <summary>
''' Sets HGConcaveOffsetMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter111
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGConcaveOffsetMedial = value
    End Sub
End Class

''' <summary>
''' Sets HGConcaveOffsetLateralVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter112
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGConcaveOffsetLateralVertical = value
    End Sub
End Class

''' <summary>
''' Sets HGConcaveOffsetMedialVertical as passed.
''' </summary>
Friend NotInheritable Class OutputWriter113
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGConcaveOffsetMedialVertical = value
    End Sub
End Class

''' <summary>
''' Sets BallGirthAlt, kept apart from BallGirth.
''' </summary>
Friend NotInheritable Class OutputWriter114
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallGirthAlt = value
    End Sub
End Class

''' <summary>
''' Sets InstepGirthHeight as passed.
''' </summary>
Friend NotInheritable Class OutputWriter115
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthHeight = value
    End Sub
End Class

''' <summary>
''' Sets WaistGirthAlt, kept apart from WaistGirth.
''' </summary>
Friend NotInheritable Class OutputWriter116
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthAlt = value
    End Sub
End Class

''' <summary>
''' Sets ArchGirthAlt, kept apart from ArchGirth.
''' </summary>
Friend NotInheritable Class OutputWriter117
    Friend Shared Sub Write(o As Last, value As Double)
        o.ArchGirthAlt = value
    End Sub
End Class

''' <summary>
''' Sets BallWidthPerp as passed.
''' </summary>
Friend NotInheritable Class OutputWriter118
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallWidthPerp = value
    End Sub
End Class

''' <summary>
''' Sets OverallBallWidthPerp as passed.
''' </summary>
Friend NotInheritable Class OutputWriter119
    Friend Shared Sub Write(o As Last, value As Double)
        o.OverallBallWidthPerp = value
    End Sub
End Class

''' <summary>
''' Sets LateralBallWidthPerp as passed.
''' </summary>
Friend NotInheritable Class OutputWriter120
    Friend Shared Sub Write(o As Last, value As Double)
        o.LateralBallWidthPerp = value
    End Sub
End Class

''' <summary>
''' Sets MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove as passed.
''' </summary>
Friend NotInheritable Class OutputWriter121
    Friend Shared Sub Write(o As Last, value As Double)
        o.MedialInstepSurfacingCurveMaxPercentOfInstepGirthToMove = value
    End Sub
End Class

''' <summary>
''' Sets the lateral counterpart of writer 121.
''' </summary>
Friend NotInheritable Class OutputWriter122
    Friend Shared Sub Write(o As Last, value As Double)
        o.LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove = value
    End Sub
End Class

''' <summary>
''' Sets ChopToeAngle, beside ChopToeDistance.
''' </summary>
Friend NotInheritable Class OutputWriter123
    Friend Shared Sub Write(o As Last, value As Double)
        o.ChopToeAngle = value
    End Sub
End Class

''' <summary>
''' Sets OTc as passed.
''' </summary>
Friend NotInheritable Class OutputWriter124
    Friend Shared Sub Write(o As Last, value As Double)
        o.OTc = value
    End Sub
End Class

''' <summary>
''' Sets MedialArchLength, kept apart from ArchLength.
''' </summary>
Friend NotInheritable Class OutputWriter125
    Friend Shared Sub Write(o As Last, value As Double)
        o.MedialArchLength = value
    End Sub
End Class

''' <summary>
''' Sets CApxzCPa; CPa-style values continue through writer 148.
''' </summary>
Friend NotInheritable Class OutputWriter126
    Friend Shared Sub Write(o As Last, value As Double)
        o.CApxzCPa = value
    End Sub
End Class

''' <summary>
''' Sets CApmCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter127
    Friend Shared Sub Write(o As Last, value As Double)
        o.CApmCPa = value
    End Sub
End Class

''' <summary>
''' Sets CAplCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter128
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAplCPa = value
    End Sub
End Class

''' <summary>
''' Sets APMcMm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter129
    Friend Shared Sub Write(o As Last, value As Double)
        o.APMcMm = value
    End Sub
End Class

''' <summary>
''' Sets APTcTm as passed.
''' </summary>
Friend NotInheritable Class OutputWriter130
    Friend Shared Sub Write(o As Last, value As Double)
        o.APTcTm = value
    End Sub
End Class

''' <summary>
''' Sets CHMxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter131
    Friend Shared Sub Write(o As Last, value As Double)
        o.CHMxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CHlxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter132
    Friend Shared Sub Write(o As Last, value As Double)
        o.CHlxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CAmpxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter133
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAmpxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CAmaxyCpa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter134
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAmaxyCpa = value
    End Sub
End Class

''' <summary>
''' Sets CAlpxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter135
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAlpxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CAlaxyCpa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter136
    Friend Shared Sub Write(o As Last, value As Double)
        o.CAlaxyCpa = value
    End Sub
End Class

''' <summary>
''' Sets CTmxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter137
    Friend Shared Sub Write(o As Last, value As Double)
        o.CTmxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CTlxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter138
    Friend Shared Sub Write(o As Last, value As Double)
        o.CTlxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CTmaxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter139
    Friend Shared Sub Write(o As Last, value As Double)
        o.CTmaxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CTlaxyCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter140
    Friend Shared Sub Write(o As Last, value As Double)
        o.CTlaxyCPa = value
    End Sub
End Class

''' <summary>
''' Sets CLTCmpCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter141
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTCmpCPa = value
    End Sub
End Class

''' <summary>
''' Sets CLTCmaCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter142
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTCmaCPa = value
    End Sub
End Class

''' <summary>
''' Sets CLTClpCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter143
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTClpCPa = value
    End Sub
End Class

''' <summary>
''' Sets CLTClaCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter144
    Friend Shared Sub Write(o As Last, value As Double)
        o.CLTClaCPa = value
    End Sub
End Class

''' <summary>
''' Sets CASTCmpCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter145
    Friend Shared Sub Write(o As Last, value As Double)
        o.CASTCmpCPa = value
    End Sub
End Class

''' <summary>
''' Sets CASTCmaCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter146
    Friend Shared Sub Write(o As Last, value As Double)
        o.CASTCmaCPa = value
    End Sub
End Class

''' <summary>
''' Sets CASTClpCPa as passed.
''' </summary>
Friend NotInheritable Class OutputWriter147
    Friend Shared Sub Write(o As Last, value As Double)
        o.CASTClpCPa = value
    End Sub
End Class

''' <summary>
''' Sets CASTClaCPa, the last CPa-style value.
''' </summary>
Friend NotInheritable Class OutputWriter148
    Friend Shared Sub Write(o As Last, value As Double)
        o.CASTClaCPa = value
    End Sub
End Class

''' <summary>
''' Sets MPJ5sQzRatio as passed.
''' </summary>
Friend NotInheritable Class OutputWriter149
    Friend Shared Sub Write(o As Last, value As Double)
        o.MPJ5sQzRatio = value
    End Sub
End Class

''' <summary>
''' Sets AW3cIcIp as passed.
''' </summary>
Friend NotInheritable Class OutputWriter150
    Friend Shared Sub Write(o As Last, value As Double)
        o.AW3cIcIp = value
    End Sub
End Class

''' <summary>
''' Instep plane values, writers 151 to 155, begin with IGCdmsCPs.
''' </summary>
Friend NotInheritable Class OutputWriter151
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Sets IGCdmsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter152
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Sets IGCdlsCPs as passed.
''' </summary>
Friend NotInheritable Class OutputWriter153
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Sets IGCdlsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter154
    Friend Shared Sub Write(o As Last, value As Double)
        o.IGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Sets InstepGirthPlaneAngle, closing the instep plane values.
''' </summary>
Friend NotInheritable Class OutputWriter155
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' Waist plane values, writers 156 to 160, begin with WGCdmsCPs.
''' </summary>
Friend NotInheritable Class OutputWriter156
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Sets WGCdmsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter157
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Sets WGCdlsCPs as passed.
''' </summary>
Friend NotInheritable Class OutputWriter158
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Sets WGCdlsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter159
    Friend Shared Sub Write(o As Last, value As Double)
        o.WGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Sets WaistGirthPlaneAngle, closing the waist plane values.
''' </summary>
Friend NotInheritable Class OutputWriter160
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' Waist2 plane values, writers 161 to 164, begin with W2GCdmsACPn.
''' </summary>
Friend NotInheritable Class OutputWriter161
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Sets W2GCdlsCPs as passed.
''' </summary>
Friend NotInheritable Class OutputWriter162
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Sets W2GCdlsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter163
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Sets Waist2GirthPlaneAngle as passed.
''' </summary>
Friend NotInheritable Class OutputWriter164
    Friend Shared Sub Write(o As Last, value As Double)
        o.Waist2GirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' Sets HeelGirthConcaveAngleMedial as passed.
''' </summary>
Friend NotInheritable Class OutputWriter165
    Friend Shared Sub Write(o As Last, value As Double)
        o.HeelGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Heel plane values, writers 166 to 169, begin with HGCdmsCPs.
''' </summary>
Friend NotInheritable Class OutputWriter166
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Sets HGCdmsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter167
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Sets HGCdlsCPs as passed.
''' </summary>
Friend NotInheritable Class OutputWriter168
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Sets HGCdlsACPn as passed.
''' </summary>
Friend NotInheritable Class OutputWriter169
    Friend Shared Sub Write(o As Last, value As Double)
        o.HGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Sets AHGlBottom as passed.
''' </summary>
Friend NotInheritable Class OutputWriter170
    Friend Shared Sub Write(o As Last, value As Double)
        o.AHGlBottom = value
    End Sub
End Class

''' <summary>
''' Sets SubDEdgeLength as passed.
''' </summary>
Friend NotInheritable Class OutputWriter171
    Friend Shared Sub Write(o As Last, value As Double)
        o.SubDEdgeLength = value
    End Sub
End Class

''' <summary>
''' Sets TestVariable as passed.
''' </summary>
Friend NotInheritable Class OutputWriter172
    Friend Shared Sub Write(o As Last, value As Double)
        o.TestVariable = value
    End Sub
End Class

''' <summary>
''' Sets Roll4PointInterpolationAnterior as passed.
''' </summary>
Friend NotInheritable Class OutputWriter173
    Friend Shared Sub Write(o As Last, value As Double)
        o.Roll4PointInterpolationAnterior = value
    End Sub
End Class

''' <summary>
''' Sets ToePlanePositionPercentage as passed.
''' </summary>
Friend NotInheritable Class OutputWriter174
    Friend Shared Sub Write(o As Last, value As Double)
        o.ToePlanePositionPercentage = value
    End Sub
End Class

''' <summary>
''' Sets InsertDepthAtHeel as passed.
''' </summary>
Friend NotInheritable Class OutputWriter175
    Friend Shared Sub Write(o As Last, value As Double)
        o.InsertDepthAtHeel = value
    End Sub
End Class

''' <summary>
''' Sets LastBottomDrop as passed.
''' </summary>
Friend NotInheritable Class OutputWriter176
    Friend Shared Sub Write(o As Last, value As Double)
        o.LastBottomDrop = value
    End Sub
End Class

''' <summary>
''' Sets IntendedSockThickness as passed.
''' </summary>
Friend NotInheritable Class OutputWriter177
    Friend Shared Sub Write(o As Last, value As Double)
        o.IntendedSockThickness = value
    End Sub
End Class

''' <summary>
''' Allowance values, writers 178 to 187, begin with AllowanceLengthAnteriorSpace.
''' </summary>
Friend NotInheritable Class OutputWriter178
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceLengthAnteriorSpace = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceHeelWidthSock as passed.
''' </summary>
Friend NotInheritable Class OutputWriter179
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceBallWidthPerp as passed.
''' </summary>
Friend NotInheritable Class OutputWriter180
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthPerp = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceBallWidthSpace as passed.
''' </summary>
Friend NotInheritable Class OutputWriter181
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthSpace = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceBallGirth as passed.
''' </summary>
Friend NotInheritable Class OutputWriter182
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirth = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceInstepGirthSpace as passed.
''' </summary>
Friend NotInheritable Class OutputWriter183
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthSpace = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceInstepGirthFillup as passed.
''' </summary>
Friend NotInheritable Class OutputWriter184
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthFillup = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceWaistGirthSock as passed.
''' </summary>
Friend NotInheritable Class OutputWriter185
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceWaistGirthSock = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceWaistGirthFeatherEdge as passed.
''' </summary>
Friend NotInheritable Class OutputWriter186
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceWaistGirthFeatherEdge = value
    End Sub
End Class

''' <summary>
''' Sets AllowanceWaist2Girth, the last allowance value.
''' </summary>
Friend NotInheritable Class OutputWriter187
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceWaist2Girth = value
    End Sub
End Class
