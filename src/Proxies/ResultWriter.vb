''' <summary>
''' Each class here is a one-method setter: SetValue takes a Last and a Double and assigns the value
''' to exactly one property of that Last, with no checks or side effects of its own. Any validation
''' or follow-up work therefore happens inside the property setter or in a later call;
''' Recalculator.Run is the shown way to trigger RecalculateValues on the active Last. The classes
''' are numbered in sequence, and this first one writes CAStWidthMult.
''' </summary>
Friend NotInheritable Class ResultWriter001
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStWidthMult = value
    End Sub
End Class

''' <summary>
''' ResultWriter001 to 004 set the four CASt multipliers, while CAStWidth, CAStHeight,
''' CAStForwardOffset and CAStMedialOffset have their own writers, 110 to 113.
''' </summary>
Friend NotInheritable Class ResultWriter002
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStHeightMult = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter003
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStForwardOffsetMult = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter004
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStMedialOffsetMult = value
    End Sub
End Class

''' <summary>
''' Writes BallGirthMult, not BallGirth, which ResultWriter114 sets; RadialOffsetReader reads a
''' third property, BallGirthAlt.
''' </summary>
Friend NotInheritable Class ResultWriter005
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallGirthMult = value
    End Sub
End Class

''' <summary>
''' Writes HeelWidthMult, while plain HeelWidth goes through ResultWriter118.
''' </summary>
Friend NotInheritable Class ResultWriter006
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelWidthMult = value
    End Sub
End Class

''' <summary>
''' Writes AQmMult, while AQm itself is assigned by ResultWriter149.
''' </summary>
Friend NotInheritable Class ResultWriter007
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AQmMult = value
    End Sub
End Class

''' <summary>
''' Writes TmxyCornerXMult, while ResultWriter150 writes TmxyCornerX.
''' </summary>
Friend NotInheritable Class ResultWriter008
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerXMult = value
    End Sub
End Class

''' <summary>
''' Writes CLTWlCornerYMult, while ResultWriter165 writes CLTWlCornerY.
''' </summary>
Friend NotInheritable Class ResultWriter009
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWlCornerYMult = value
    End Sub
End Class

''' <summary>
''' ResultWriter010 to 015 write the CAST-prefixed family, whereas RatioSetter and
''' ReferenceValueGetter1 and 2 use CLT-prefixed names, so check the prefix before reusing a writer.
''' </summary>
Friend NotInheritable Class ResultWriter010
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTCmaCPp = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter011
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTCmaCPa = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter012
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTClpCPp = value
    End Sub
End Class

''' <summary>
''' Writes CASTClpCPa, which is distinct from CLTClpCPa, the property RatioSetter writes.
''' </summary>
Friend NotInheritable Class ResultWriter013
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTClpCPa = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter014
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTClaCPp = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter015
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CASTClaCPa = value
    End Sub
End Class

''' <summary>
''' MPJ1sQzRatio here and MPJ5sQzRatio in ResultWriter017 are set by separate calls.
''' </summary>
Friend NotInheritable Class ResultWriter016
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MPJ1sQzRatio = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter017
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MPJ5sQzRatio = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter018
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AOGMcMp = value
    End Sub
End Class

''' <summary>
''' BGCdmsCPs and BGCdlsCPs, in 019 and 020, follow the dms and dls split used by the girth groups
''' below.
''' </summary>
Friend NotInheritable Class ResultWriter019
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BGCdmsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter020
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BGCdlsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter021
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AW3cIcIp = value
    End Sub
End Class

''' <summary>
''' ResultWriter022 to 029 cover the IGC set: four dms values and then four dls values, each split
''' into CPi, CPs, ACPt and ACPn.
''' </summary>
Friend NotInheritable Class ResultWriter022
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdmsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter023
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdmsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter024
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdmsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter025
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdmsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter026
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdlsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter027
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdlsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter028
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdlsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter029
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' AIGlBottom closes the IGC group, and AWGlBottom (040) and AW2GlBottom (049) close the next two
''' groups the same way.
''' </summary>
Friend NotInheritable Class ResultWriter030
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AIGlBottom = value
    End Sub
End Class

''' <summary>
''' Writes InstepGirthPlaneAngle, while WaistGirthPlaneAngle and Waist2GirthPlaneAngle follow in 041
''' and 050.
''' </summary>
Friend NotInheritable Class ResultWriter031
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepGirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' ResultWriter032 to 039 repeat the IGC pattern for the WGC properties, in the same CPi, CPs, ACPt
''' and ACPn order.
''' </summary>
Friend NotInheritable Class ResultWriter032
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdmsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter033
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdmsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter034
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdmsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter035
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdmsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter036
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdlsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter037
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdlsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter038
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdlsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter039
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WGCdlsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter040
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AWGlBottom = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter041
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WaistGirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' ResultWriter042 to 048 write the W2GC family: the dms part has three writers (CPi, ACPt, ACPn)
''' and the dls part has four.
''' </summary>
Friend NotInheritable Class ResultWriter042
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdmsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter043
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdmsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter044
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdmsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter045
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdlsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter046
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdlsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter047
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdlsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter048
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.W2GCdlsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter049
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AW2GlBottom = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter050
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.Waist2GirthPlaneAngle = value
    End Sub
End Class

''' <summary>
''' HeelGirthConcaveAngleLateral and Medial are set in 051 and 052, and the instep counterparts are
''' set in 183 and 184.
''' </summary>
Friend NotInheritable Class ResultWriter051
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelGirthConcaveAngleLateral = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter052
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' ResultWriter053 to 060 apply the same eight-way dms and dls pattern to the HGC properties.
''' </summary>
Friend NotInheritable Class ResultWriter053
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdmsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter054
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdmsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter055
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdmsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter056
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdmsACPn = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter057
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdlsCPi = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter058
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdlsCPs = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter059
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdlsACPt = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter060
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' AHGmBottom and AHGlBottom, in 061 and 062, give the heel group both an m and an l Bottom value,
''' unlike the single l value of the earlier groups.
''' </summary>
Friend NotInheritable Class ResultWriter061
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHGmBottom = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter062
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHGlBottom = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter063
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.FeatherEdgeType = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter064
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.SubDEdgeLength = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter065
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.RailRecess = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter066
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TestVariable = value
    End Sub
End Class

''' <summary>
''' Roll4PointInterpolationPoster and Roll4PointInterpolationAnterior, in 067 and 068, are set by
''' separate calls.
''' </summary>
Friend NotInheritable Class ResultWriter067
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.Roll4PointInterpolationPoster = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter068
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.Roll4PointInterpolationAnterior = value
    End Sub
End Class

''' <summary>
''' ArchPlanePositionPercentage and ToePlanePositionPercentage take the value as given, and nothing
''' here converts between a fraction and a percent.
''' </summary>
Friend NotInheritable Class ResultWriter069
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ArchPlanePositionPercentage = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter070
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToePlanePositionPercentage = value
    End Sub
End Class

''' <summary>
''' InsertDepth, InsertDepthAtHeel and InsertDepthAtToe (071 to 073) are independent writes to three
''' properties.
''' </summary>
Friend NotInheritable Class ResultWriter071
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter072
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtHeel = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter073
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtToe = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter074
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastBottomDrop = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter075
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastBackCurvatureX = value
    End Sub
End Class

''' <summary>
''' Writes IntendedSockThickness, while SockThickness itself is written by ResultWriter103.
''' </summary>
Friend NotInheritable Class ResultWriter076
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IntendedSockThickness = value
    End Sub
End Class

''' <summary>
''' ResultWriter077 to 102 set the Allowance properties in groups: length, heel width, ball width
''' and angle, ball girth, instep girth, waist girth, waist2 girth, then heel height and toe spring.
''' </summary>
Friend NotInheritable Class ResultWriter077
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter078
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthAnteriorSpace = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter079
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter080
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter081
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSpace = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter082
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthPerp = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter083
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter084
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSpace = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter085
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallLineAngle = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter086
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter087
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter088
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthFeatherEdge = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter089
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter090
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSpace = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter091
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthFeatherEdge = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter092
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthFillup = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter093
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaistGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter094
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaistGirthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter095
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaistGirthSockLining = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter096
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaistGirthFeatherEdge = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter097
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaistGirthFillup = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter098
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaist2Girth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter099
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaist2GirthSock = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter100
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceWaist2GirthFillup = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter101
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelHeight = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter102
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceToeSpring = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter103
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.SockThickness = value
    End Sub
End Class

''' <summary>
''' The TotalMaterialThickness writers, 104 to 107, cover under the ball, under the toe, the last
''' sides and the heel sides.
''' </summary>
Friend NotInheritable Class ResultWriter104
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TotalMaterialThicknessUnderBall = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter105
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TotalMaterialThicknessUnderToe = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter106
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TotalMaterialThicknessOnLastSides = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter107
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TotalMaterialThicknessOnHeelSides = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter108
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelGapTotal = value
    End Sub
End Class

''' <summary>
''' ResultWriter109 to 113 set the CASt base values, and 110 to 113 match the multipliers that 001
''' to 004 write.
''' </summary>
Friend NotInheritable Class ResultWriter109
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStLength = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter110
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStWidth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter111
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStHeight = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter112
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStForwardOffset = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter113
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CAStMedialOffset = value
    End Sub
End Class

''' <summary>
''' BallGirth, InstepGirth, WaistGirth and ArchGirth (114 to 117) differ from the Alt and Height
''' values that the RadialOffsetReader classes return.
''' </summary>
Friend NotInheritable Class ResultWriter114
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter115
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter116
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter117
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ArchGirth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter118
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelWidth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter119
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallWidth = value
    End Sub
End Class

''' <summary>
''' Writes HeelHeight, while AllowanceHeelHeight is set by ResultWriter101.
''' </summary>
Friend NotInheritable Class ResultWriter120
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelHeight = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter121
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ThongGrooveWidth = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter122
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.FrontalDistanceFromCentralAxis = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter123
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.SagittalDistanceFromMPJ1S = value
    End Sub
End Class

''' <summary>
''' Writes ChopToeDistance, while ReferenceWidthReader reads the separate ChopToeAngle.
''' </summary>
Friend NotInheritable Class ResultWriter124
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ChopToeDistance = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter125
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WedgeAngle = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter126
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelSeatLength = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter127
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelSeatDrop = value
    End Sub
End Class

''' <summary>
''' Writes ToeSpring, while AllowanceToeSpring is set by ResultWriter102.
''' </summary>
Friend NotInheritable Class ResultWriter128
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToeSpring = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter129
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ArchLength = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter130
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepLength = value
    End Sub
End Class

''' <summary>
''' ResultWriter131 to 137 write two-part ratio names such as HlHf, and HmHf, which RatioCalculator
''' reads, is not among them.
''' </summary>
Friend NotInheritable Class ResultWriter131
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HlHf = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter132
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MlMlc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter133
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MmMmc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter134
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlTlc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter135
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmTmc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter136
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IlIc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter137
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ImIc = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter138
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelAxisAngle = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter139
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.Poffset = value
    End Sub
End Class

''' <summary>
''' ResultWriter140 to 149 write the A-prefixed pairs AHm and AHl, AIm and AIl, AMm and AMl, ATm and
''' ATl, then AQl before AQm.
''' </summary>
Friend NotInheritable Class ResultWriter140
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHm = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter141
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter142
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AIm = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter143
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AIl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter144
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AMm = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter145
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AMl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter146
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ATm = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter147
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ATl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter148
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AQl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter149
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AQm = value
    End Sub
End Class

''' <summary>
''' TmxyCornerX and Y (150, 151) and TlxyCornerX and Y (152, 153) are set one axis at a time.
''' </summary>
Friend NotInheritable Class ResultWriter150
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerX = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter151
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerY = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter152
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerX = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter153
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerY = value
    End Sub
End Class

''' <summary>
''' Writes MmxyArcRad, the property that RadiusReader.Read returns.
''' </summary>
Friend NotInheritable Class ResultWriter154
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MmxyArcRad = value
    End Sub
End Class

''' <summary>
''' ResultWriter154 to 157 and 158 to 161 mirror each other, setting ArcRad, the 2 value, the End
''' value and CornerFilletRad for the m side and then the l side.
''' </summary>
Friend NotInheritable Class ResultWriter155
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AMm2 = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter156
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ATmEnd = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter157
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerFilletRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter158
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MlxyArcRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter159
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AMl2 = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter160
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ATlEnd = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter161
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerFilletRad = value
    End Sub
End Class

''' <summary>
''' CLTWmCornerX and Y and CLTWlCornerX and Y are set in 162 to 165, while CLTWlCornerYMult is a
''' separate property set by 009.
''' </summary>
Friend NotInheritable Class ResultWriter162
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWmCornerX = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter163
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWmCornerY = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter164
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWlCornerX = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter165
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWlCornerY = value
    End Sub
End Class

''' <summary>
''' Writes TaxyPointFilletRad, and the three CLTW toe radii follow in 167 to 169.
''' </summary>
Friend NotInheritable Class ResultWriter166
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TaxyPointFilletRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter167
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWPointedToeRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter168
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWSquareToeMedialRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter169
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWSquareToeLateralRad = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter170
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopSwingAngle = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter171
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopLength = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter172
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.DorsalAngleAtIP = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter173
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToeWallCurveExitAngleVl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter174
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToeWallCurveExitAngleHl = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter175
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToeWallCurveExitAngleVm = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter176
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.ToeWallCurveExitAngleHm = value
    End Sub
End Class

''' <summary>
''' ResultWriter177 to 180 write the Double LastTop values, while the D-prefixed LinearDimension
''' properties are written by RadialLeaderWriterA to D.
''' </summary>
Friend NotInheritable Class ResultWriter177
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopOffset = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter178
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopWidth = value
    End Sub
End Class

''' <summary>
''' Writes LastTopTransition, while RadialLeaderWriterC targets DLastTopTransitionRatio, so the two
''' names differ beyond the D prefix.
''' </summary>
Friend NotInheritable Class ResultWriter179
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopTransition = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter180
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LastTopLateralOffset = value
    End Sub
End Class

''' <summary>
''' MmRollHeight and MlRollHeight, in 181 and 182, are set by separate calls.
''' </summary>
Friend NotInheritable Class ResultWriter181
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MmRollHeight = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter182
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MlRollHeight = value
    End Sub
End Class

''' <summary>
''' The instep concave angles, in 183 and 184, mirror the heel ones in 051 and 052.
''' </summary>
Friend NotInheritable Class ResultWriter183
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepGirthConcaveAngleLateral = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter184
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' IGCmQz and IGClQz, in 185 and 186, sit apart from the IGC writers 022 to 029.
''' </summary>
Friend NotInheritable Class ResultWriter185
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGCmQz = value
    End Sub
End Class

Friend NotInheritable Class ResultWriter186
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IGClQz = value
    End Sub
End Class

''' <summary>
''' SIm is written by the last writer in the sequence.
''' </summary>
Friend NotInheritable Class ResultWriter187
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.SIm = value
    End Sub
End Class
