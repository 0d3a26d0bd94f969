''' <summary>
''' Sixty-five numbered classes each give static, read-only access to one geometry member of a model
''' object through GetValue. They are grouped by source: 01 to 30 read a Last, 31 to 51 a Bottom, 52
''' to 63 an Insert, and 64 and 65 a Foot. Every GetValue dereferences o without a Nothing check, so
''' a Nothing argument raises NullReferenceException. None of them assigns anything.
''' </summary>
Friend NotInheritable Class GeometryCache01
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLV
    End Function
End Class
''' <summary>
''' GeometryCache01 to 05 return Breps of the Last: BLV, BL and BLIA, then the two variants trimmed
''' by the orthotic.
''' </summary>
Friend NotInheritable Class GeometryCache02
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
Friend NotInheritable Class GeometryCache03
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
Friend NotInheritable Class GeometryCache04
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
Friend NotInheritable Class GeometryCache05
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
Friend NotInheritable Class GeometryCache06
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
''' <summary>
''' GeometryCache06 to 09 return the SubD counterparts of 02 to 05 in the same order, so 07 pairs
''' with the BLIA Brep of 03.
''' </summary>
Friend NotInheritable Class GeometryCache07
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
Friend NotInheritable Class GeometryCache08
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
''' <summary>
''' GeometryCache09 exposes the same member as FourthPartReader.GetPart, so either one can be used.
''' </summary>
Friend NotInheritable Class GeometryCache09
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
''' <summary>
''' GeometryCache10 to 12 return the remaining Last Breps, BLB, BLT and BAT.
''' </summary>
Friend NotInheritable Class GeometryCache10
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
End Class
''' <summary>
''' GeometryCache11 reads the Last's BLT, while GeometryCache33 reads the Bottom's OffsetBLT, which
''' is a different object and member.
''' </summary>
Friend NotInheritable Class GeometryCache11
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLT
    End Function
End Class
Friend NotInheritable Class GeometryCache12
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BAT
    End Function
End Class
''' <summary>
''' From 13 to 30 every class returns a NurbsCurve of the Last, so callers can use NurbsCurve
''' members on the result without a cast.
''' </summary>
Friend NotInheritable Class GeometryCache13
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLBW
    End Function
End Class
Friend NotInheritable Class GeometryCache14
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLt
    End Function
End Class
Friend NotInheritable Class GeometryCache15
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDp
    End Function
End Class
''' <summary>
''' GeometryCache16 reads CDpExtended, which is a different member from the CDpExtension read by
''' GeometryCache30.
''' </summary>
Friend NotInheritable Class GeometryCache16
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDpExtended
    End Function
End Class
''' <summary>
''' GeometryCache17 to 20 return the m and l extension curves, first for H and then for A; 29 and 30
''' add the Hp and Dp extensions.
''' </summary>
Friend NotInheritable Class GeometryCache17
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHmExtension
    End Function
End Class
Friend NotInheritable Class GeometryCache18
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHlExtension
    End Function
End Class
Friend NotInheritable Class GeometryCache19
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAmExtension
    End Function
End Class
Friend NotInheritable Class GeometryCache20
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAlExtension
    End Function
End Class
Friend NotInheritable Class GeometryCache21
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLHG
    End Function
End Class
Friend NotInheritable Class GeometryCache22
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CSHG
    End Function
End Class
Friend NotInheritable Class GeometryCache23
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2G
    End Function
End Class
''' <summary>
''' GeometryCache24 and 25 read MmCS and MlCS from a Last, while 61 and 60 read members with the
''' same names from an Insert, so choose the class by the object type at hand.
''' </summary>
Friend NotInheritable Class GeometryCache24
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
Friend NotInheritable Class GeometryCache25
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
''' <summary>
''' GeometryCache26 reads the Last's TCSF, while GeometryCache62 reads the Insert's TCS.
''' </summary>
Friend NotInheritable Class GeometryCache26
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.TCSF
    End Function
End Class
Friend NotInheritable Class GeometryCache27
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGlds
    End Function
End Class
Friend NotInheritable Class GeometryCache28
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASt
    End Function
End Class
Friend NotInheritable Class GeometryCache29
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHpExtension
    End Function
End Class
Friend NotInheritable Class GeometryCache30
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDpExtension
    End Function
End Class
''' <summary>
''' GeometryCache31 to 35 return the Bottom's bodies: the main and extra Breps, the two offset
''' Breps, and the main body as a SubD.
''' </summary>
Friend NotInheritable Class GeometryCache31
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.Brep
        Return o.BodyMain
    End Function
End Class
Friend NotInheritable Class GeometryCache32
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.Brep
        Return o.BodyExtra
    End Function
End Class
Friend NotInheritable Class GeometryCache33
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBLT
    End Function
End Class
Friend NotInheritable Class GeometryCache34
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBAT
    End Function
End Class
''' <summary>
''' GeometryCache35 is the SubD form of the main body whose Brep GeometryCache31 returns.
''' </summary>
Friend NotInheritable Class GeometryCache35
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
End Class
''' <summary>
''' GeometryCache36 to 41 return the Bottom's profile together with its quadrant and midway curves,
''' medial before lateral.
''' </summary>
Friend NotInheritable Class GeometryCache36
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.Profile
    End Function
End Class
Friend NotInheritable Class GeometryCache37
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.MedialQuadrantCurve
    End Function
End Class
Friend NotInheritable Class GeometryCache38
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.LateralQuadrantCurve
    End Function
End Class
''' <summary>
''' GeometryCache39 reads QuadrantCurve, which has no medial or lateral prefix and is a separate
''' member from those read by 37 and 38.
''' </summary>
Friend NotInheritable Class GeometryCache39
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.QuadrantCurve
    End Function
End Class
Friend NotInheritable Class GeometryCache40
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.MedialMidwayCurve
    End Function
End Class
''' <summary>
''' GeometryCache41 shares its member with FourthRibReader.GetFourthRib.
''' </summary>
Friend NotInheritable Class GeometryCache41
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.LateralMidwayCurve
    End Function
End Class
''' <summary>
''' GeometryCache42 and 43 return the CSB and CST curves, and 44 to 51 cover the CSB sections,
''' numbered from HeelBack through ToeFront.
''' </summary>
Friend NotInheritable Class GeometryCache42
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSB
    End Function
End Class
Friend NotInheritable Class GeometryCache43
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CST
    End Function
End Class
Friend NotInheritable Class GeometryCache44
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBHeelBack
    End Function
End Class
Friend NotInheritable Class GeometryCache45
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBHeel
    End Function
End Class
Friend NotInheritable Class GeometryCache46
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBArch
    End Function
End Class
Friend NotInheritable Class GeometryCache47
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBInstep
    End Function
End Class
Friend NotInheritable Class GeometryCache48
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBWaist
    End Function
End Class
Friend NotInheritable Class GeometryCache49
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBBall
    End Function
End Class
Friend NotInheritable Class GeometryCache50
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBToe
    End Function
End Class
Friend NotInheritable Class GeometryCache51
    Friend Shared Function GetValue(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBToeFront
    End Function
End Class
''' <summary>
''' GeometryCache52 and 53 differ in type: 52 returns the Insert top as the general Surface base
''' type, while 53 returns it as a SubD.
''' </summary>
Friend NotInheritable Class GeometryCache52
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Surface
        Return o.InsertTopSurfaceNetworked
    End Function
End Class
Friend NotInheritable Class GeometryCache53
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
''' <summary>
''' GeometryCache54 to 63 return Insert curves: the top edge, the H contact and H curves, the A1 to
''' A3 curves, the Ml and Mm curves, TCS and the anterior spine.
''' </summary>
Friend NotInheritable Class GeometryCache54
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
End Class
''' <summary>
''' HContactCS in 55 and HCS in 56 are separate members, and each is read independently.
''' </summary>
Friend NotInheritable Class GeometryCache55
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HContactCS
    End Function
End Class
Friend NotInheritable Class GeometryCache56
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HCS
    End Function
End Class
Friend NotInheritable Class GeometryCache57
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A1CS
    End Function
End Class
''' <summary>
''' The A1CS, A2CS and A3CS curves come from 57, 58 and 59 in that order; their depth dimensions are
''' in GeometryAccessor20, 22 and 23.
''' </summary>
Friend NotInheritable Class GeometryCache58
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A2CS
    End Function
End Class
Friend NotInheritable Class GeometryCache59
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A3CS
    End Function
End Class
Friend NotInheritable Class GeometryCache60
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
Friend NotInheritable Class GeometryCache61
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
Friend NotInheritable Class GeometryCache62
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
Friend NotInheritable Class GeometryCache63
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SpineAnterior
    End Function
End Class
''' <summary>
''' GeometryCache64 and 65 return the Foot's FootMesh and FootOriginal, both typed as Mesh, so
''' either fits wherever a Rhino mesh is expected.
''' </summary>
Friend NotInheritable Class GeometryCache64
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Mesh
        Return o.FootMesh
    End Function
End Class
Friend NotInheritable Class GeometryCache65
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Mesh
        Return o.FootOriginal
    End Function
End Class
