''' <summary>
''' Holds one small write-only class per geometry member: each has a shared Set that assigns its
''' value to a single member of a Last, Bottom, Insert or Foot. Callers pick the class for the
''' member and pass the owning object and the new geometry; nothing is read back, checked or
''' combined here. The targets fall into runs by owner and type: Brep and SubD members of Last,
''' NurbsCurve members of Last, Bottom and Insert, one Surface, one Mesh, and Plane members of Last.
''' Each call overwrites only its own member, so related forms must each be written.
''' </summary>
Friend NotInheritable Class StoredGeometry001
    ''' <summary>
    ''' Set is bracketed because it is a Visual Basic keyword; after a dot it needs no brackets, so
    ''' callers write StoredGeometry001.Set(last, brep).
    ''' </summary>
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        ' A Nothing value is stored as given, since no check runs; a Nothing o throws
        ' NullReferenceException before any assignment happens.
        o.BL = value
    End Sub
End Class
''' <summary>
''' Writes BLIA; the trimmed form BLIATrimmedByOrthotic is a separate member set by
''' StoredGeometry004, so updating one leaves the other as it was.
''' </summary>
Friend NotInheritable Class StoredGeometry002
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLIA = value
    End Sub
End Class
''' <summary>
''' Targets BLTrimmedByOrthotic only; BL keeps its value, so a caller that trims must write both
''' members if both should change.
''' </summary>
Friend NotInheritable Class StoredGeometry003
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthotic = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry004
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthotic = value
    End Sub
End Class
''' <summary>
''' First of four SubD writers, 005 to 008, whose targets repeat the names from 001 to 004 with SubD
''' appended; a Brep write through 001 does not refresh BLSubD.
''' </summary>
Friend NotInheritable Class StoredGeometry005
    ''' <summary>
    ''' The parameter is a SubD, so a Brep cannot be passed here; any conversion between the two
    ''' forms has to happen before the call.
    ''' </summary>
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.SubD)
        o.BLSubD = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry006
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.SubD)
        o.BLIASubD = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry007
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.SubD)
        o.BLTrimmedByOrthoticSubD = value
    End Sub
End Class
''' <summary>
''' Last of the SubD run, writing BLIATrimmedByOrthoticSubD, the SubD-named partner of the member
''' StoredGeometry004 sets.
''' </summary>
Friend NotInheritable Class StoredGeometry008
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.SubD)
        o.BLIATrimmedByOrthoticSubD = value
    End Sub
End Class
''' <summary>
''' From 009 to 012 the Brep writers resume on Last, for members BLB, BLBPatched, BLT and BAT.
''' </summary>
Friend NotInheritable Class StoredGeometry009
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLB = value
    End Sub
End Class
''' <summary>
''' BLBPatched and BLB are distinct members: writing the patched one leaves the one set by
''' StoredGeometry009 untouched.
''' </summary>
Friend NotInheritable Class StoredGeometry010
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLBPatched = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry011
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BLT = value
    End Sub
End Class
''' <summary>
''' BAT closes the Brep run on Last; the Bottom writers 070 and 071 store OffsetBLT and OffsetBAT,
''' separate members on another object.
''' </summary>
Friend NotInheritable Class StoredGeometry012
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Brep)
        o.BAT = value
    End Sub
End Class
''' <summary>
''' From here through 067 every class takes a NurbsCurve and writes it to a member of Last.
''' </summary>
Friend NotInheritable Class StoredGeometry022
    ''' <summary>
    ''' Because the parameter is NurbsCurve, a general Curve must be converted first, for example
    ''' with RhinoCommon's ToNurbsCurve, before calling.
    ''' </summary>
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLb = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry024
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLTW = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry025
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLBW = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry026
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLt = value
    End Sub
End Class
''' <summary>
''' CDp has two related members in this run, CDpExtended from 028 and CDpExtension from 067; each
''' Set touches only its own member.
''' </summary>
Friend NotInheritable Class StoredGeometry027
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CDp = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry028
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CDpExtended = value
    End Sub
End Class
''' <summary>
''' CHp pairs with CHpExtension, written by 066 near the end of the curve run rather than next to
''' this class.
''' </summary>
Friend NotInheritable Class StoredGeometry029
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHp = value
    End Sub
End Class
''' <summary>
''' CHm, CHl, CAm and CAl (030 to 033) each have an Extension member set by 034 to 037 and an
''' A-suffixed member set by 062 to 065.
''' </summary>
Friend NotInheritable Class StoredGeometry030
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry031
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHl = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry032
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry033
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAl = value
    End Sub
End Class
''' <summary>
''' The four Extension writers from here to 037 mirror 030 to 033 in the same order: CHm, CHl, CAm,
''' CAl.
''' </summary>
Friend NotInheritable Class StoredGeometry034
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHmExtension = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry035
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHlExtension = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry036
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAmExtension = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry037
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAlExtension = value
    End Sub
End Class
''' <summary>
''' 039 to 041 write the CBG members ending m, l and p; the CIG run (044 to 046) and the CWG run
''' (047 to 049) repeat that ending order.
''' </summary>
Friend NotInheritable Class StoredGeometry039
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CBGm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry040
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CBGl = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry041
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CBGp = value
    End Sub
End Class
''' <summary>
''' CLHG here and CSHG in 043 are separate members written one call at a time.
''' </summary>
Friend NotInheritable Class StoredGeometry042
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLHG = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry043
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CSHG = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry044
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CIGm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry045
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CIGl = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry046
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CIGp = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry047
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CWGm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry048
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CWGl = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry049
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CWGp = value
    End Sub
End Class
''' <summary>
''' CW2G has no m, l or p ending, unlike the CA2G members set by 051 to 053; a related CW2Gmdi
''' member is set by 060.
''' </summary>
Friend NotInheritable Class StoredGeometry050
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CW2G = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry051
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CA2Gm = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry052
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CA2Gl = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry053
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CA2Gp = value
    End Sub
End Class
''' <summary>
''' TmCS and TlCS (056, 057) and TCSF (058) belong to Last, while TCS set by StoredGeometry101 is a
''' member of Insert, so the two classes are not interchangeable.
''' </summary>
Friend NotInheritable Class StoredGeometry056
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.TmCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry057
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.TlCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry058
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.TCSF = value
    End Sub
End Class
''' <summary>
''' CIGlds is separate from CIGl written by 045; setting one does not change the other.
''' </summary>
Friend NotInheritable Class StoredGeometry059
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CIGlds = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry060
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CW2Gmdi = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry061
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CASt = value
    End Sub
End Class
''' <summary>
''' The A-suffixed writers 062 to 065 follow the CHm, CHl, CAm, CAl order used by the Extension
''' writers 034 to 037.
''' </summary>
Friend NotInheritable Class StoredGeometry062
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHmA = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry063
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHlA = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry064
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAmA = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry065
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAlA = value
    End Sub
End Class
''' <summary>
''' CHpExtension here and CDpExtension in 067 complete the extension members for CHp and CDp and are
''' the last curve writers on Last.
''' </summary>
Friend NotInheritable Class StoredGeometry066
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHpExtension = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry067
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CDpExtension = value
    End Sub
End Class
''' <summary>
''' From 068 to 088 the owner is Bottom: four Brep members, one SubD member and then NurbsCurve
''' members.
''' </summary>
Friend NotInheritable Class StoredGeometry068
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.Brep)
        o.BodyMain = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry069
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.Brep)
        o.BodyExtra = value
    End Sub
End Class
''' <summary>
''' OffsetBLT and OffsetBAT live on Bottom, so writing them does not alter BLT or BAT on a Last, set
''' by 011 and 012.
''' </summary>
Friend NotInheritable Class StoredGeometry070
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.Brep)
        o.OffsetBLT = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry071
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.Brep)
        o.OffsetBAT = value
    End Sub
End Class
''' <summary>
''' BodyMainSubD is the only SubD member of Bottom written here; writing BodyMain through 068 leaves
''' it as it was.
''' </summary>
Friend NotInheritable Class StoredGeometry072
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.SubD)
        o.BodyMainSubD = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry073
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.Profile = value
    End Sub
End Class
''' <summary>
''' 074 to 078 write quadrant and midway curves: medial and lateral variants plus a QuadrantCurve
''' without a side, all separate members.
''' </summary>
Friend NotInheritable Class StoredGeometry074
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.MedialQuadrantCurve = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry075
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.LateralQuadrantCurve = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry076
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.QuadrantCurve = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry077
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.MedialMidwayCurve = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry078
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.LateralMidwayCurve = value
    End Sub
End Class
''' <summary>
''' CSB and CST (079, 080) are single members; the CSB-prefixed ones from 081 to 088 are separate
''' members named by region.
''' </summary>
Friend NotInheritable Class StoredGeometry079
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSB = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry080
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CST = value
    End Sub
End Class
''' <summary>
''' Region writers run heel to toe: HeelBack, Heel, Arch, Instep, Waist, Ball, Toe, ToeFront;
''' setting one region replaces only that curve.
''' </summary>
Friend NotInheritable Class StoredGeometry081
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBHeelBack = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry082
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBHeel = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry083
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBArch = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry084
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBInstep = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry085
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBWaist = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry086
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBBall = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry087
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBToe = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry088
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.NurbsCurve)
        o.CSBToeFront = value
    End Sub
End Class
''' <summary>
''' From 090 the owner is Insert; this is the only writer taking a Surface, so a NurbsSurface or
''' BrepFace can be passed since both derive from Surface, but a Brep cannot.
''' </summary>
Friend NotInheritable Class StoredGeometry090
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.Surface)
        o.InsertTopSurfaceNetworked = value
    End Sub
End Class
''' <summary>
''' InsertTopSubD is separate from InsertTopSurfaceNetworked; callers keeping both top forms current
''' must write both.
''' </summary>
Friend NotInheritable Class StoredGeometry091
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.SubD)
        o.InsertTopSubD = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry092
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TopEdge = value
    End Sub
End Class
''' <summary>
''' HProfileCS, HContactCS and HCS (093 to 095) are three distinct curve members on Insert.
''' </summary>
Friend NotInheritable Class StoredGeometry093
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HProfileCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry094
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HContactCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry095
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.HCS = value
    End Sub
End Class
''' <summary>
''' A1CS, A2CS and A3CS follow in numeric order; MlCS and MmCS after them come l before m.
''' </summary>
Friend NotInheritable Class StoredGeometry096
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A1CS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry097
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A2CS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry098
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.A3CS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry099
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MlCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry100
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MmCS = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry101
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TCS = value
    End Sub
End Class
''' <summary>
''' SpineAnterior is the last Insert writer here; StartCurveWriter and StartLineWriter also write
''' NurbsCurve members of Insert.
''' </summary>
Friend NotInheritable Class StoredGeometry102
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SpineAnterior = value
    End Sub
End Class
''' <summary>
''' The only Foot writer in this file and the only one taking a Mesh; each call replaces whatever
''' FootOriginal held before.
''' </summary>
Friend NotInheritable Class StoredGeometry104
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Mesh)
        o.FootOriginal = value
    End Sub
End Class
''' <summary>
''' Plane writers 013 to 021 come after 104 in the file even though their numbers are lower; all
''' nine write Plane members of Last.
''' </summary>
Friend NotInheritable Class StoredGeometry013
    ''' <summary>
    ''' Plane is a structure, so the argument is copied on the call; changing the caller's plane
    ''' afterwards does not change the stored one.
    ''' </summary>
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.Arch2GirthLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry014
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.ArchLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry015
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        ' InstepGirthLocalPlane, WaistGirthLocalPlane and Waist2GirthLocalPlane are separate
        ' members, set by 015, 016 and 017 one at a time.
        o.InstepGirthLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry016
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.WaistGirthLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry017
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.Waist2GirthLocalPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry018
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.BallGirthLocalPlane = value
    End Sub
End Class
''' <summary>
''' CLtLocalPlane is a Plane member distinct from the CLt curve set by StoredGeometry026.
''' </summary>
Friend NotInheritable Class StoredGeometry019
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.CLtLocalPlane = value
    End Sub
End Class
''' <summary>
''' The heel girth planes use Long and Short prefixes and, unlike the others, no Local in their
''' names; 020 and 021 write them.
''' </summary>
Friend NotInheritable Class StoredGeometry020
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.LongHeelGirthPlane = value
    End Sub
End Class
Friend NotInheritable Class StoredGeometry021
    ''' <summary>
    ''' An invalid Plane is stored as passed, since no IsValid check runs before the assignment.
    ''' </summary>
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.Plane)
        o.ShortHeelGirthPlane = value
    End Sub
End Class
