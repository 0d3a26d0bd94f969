''' <summary>
''' Gives every stored string on a Last, Bottom, Insert or Foot object its own access point. Each
''' class is sealed and holds one Shared [Get]. That method takes one of those objects and returns
''' one named string property from it. No class keeps fields or shared state, so calls can happen in
''' any order and from any caller, and each call only reads the object passed in. The parameter type
''' decides which type's member is read, so one property name can be reached on two types. All
''' suffixes from 001 to 158 appear, but not in file order, so find classes by name.
''' </summary>
Friend NotInheritable Class StoredText001
    ''' <summary>
    ''' The brackets let the reserved word Get serve as the method name. Because the method is
    ''' Shared, callers need no StoredText001 instance, only the Last whose value they want.
    ''' </summary>
    Friend Shared Function [Get](o As Last) As String
        ' The value is returned with no check, trimming or default of its own, so an empty or
        ' Nothing value on the Last comes back as it is. Nothing passed for o is not checked here.
        ' For an instance property, reading through Nothing in VB raises NullReferenceException at
        ' this line.
        Return o.BLString
    End Function
End Class
''' <summary>
''' Same shape as StoredText001 but bound to another Last member. Classes 001 to 012 are the first
''' run of Last readers, and each run shares this one-line pattern. Changing which member a class
''' reads means editing only its Return line.
''' </summary>
Friend NotInheritable Class StoredText002
    Friend Shared Function [Get](o As Last) As String
        Return o.BLIAString
    End Function
End Class
''' <summary>
''' Reads the TrimmedByOrthotic member, while 001 reads the plain BL member. Each class reads
''' exactly one member and never falls back to another, so an unset value here is not replaced by
''' 001's value.
''' </summary>
Friend NotInheritable Class StoredText003
    Friend Shared Function [Get](o As Last) As String
        Return o.BLTrimmedByOrthoticString
    End Function
End Class
''' <summary>
''' Combines the IA and TrimmedByOrthotic parts of the name. It still reads a single member of its
''' own and does not compose 002's and 003's values.
''' </summary>
Friend NotInheritable Class StoredText004
    Friend Shared Function [Get](o As Last) As String
        Return o.BLIATrimmedByOrthoticString
    End Function
End Class
''' <summary>
''' Classes 005 to 008 read the SubD-suffixed members matching 001 to 004 in the same order. For
''' example, 005 pairs with 001 and 008 pairs with 004. Nothing here keeps a pair in step, so the
''' two values can differ.
''' </summary>
Friend NotInheritable Class StoredText005
    Friend Shared Function [Get](o As Last) As String
        Return o.BLSubDString
    End Function
End Class
Friend NotInheritable Class StoredText006
    Friend Shared Function [Get](o As Last) As String
        Return o.BLIASubDString
    End Function
End Class
Friend NotInheritable Class StoredText007
    Friend Shared Function [Get](o As Last) As String
        Return o.BLTrimmedByOrthoticSubDString
    End Function
End Class
Friend NotInheritable Class StoredText008
    Friend Shared Function [Get](o As Last) As String
        Return o.BLIATrimmedByOrthoticSubDString
    End Function
End Class
''' <summary>
''' A BLB member. StoredText010 reads BLBPatchedString, a separate member. Neither class derives one
''' value from the other.
''' </summary>
Friend NotInheritable Class StoredText009
    Friend Shared Function [Get](o As Last) As String
        Return o.BLBString
    End Function
End Class
Friend NotInheritable Class StoredText010
    Friend Shared Function [Get](o As Last) As String
        Return o.BLBPatchedString
    End Function
End Class
Friend NotInheritable Class StoredText011
    Friend Shared Function [Get](o As Last) As String
        Return o.BLTString
    End Function
End Class
''' <summary>
''' After 012 the suffixes jump to 022 in this file. The Last readers 013 to 021 sit further down,
''' after StoredText104. A search by suffix order through the file will miss them.
''' </summary>
Friend NotInheritable Class StoredText012
    Friend Shared Function [Get](o As Last) As String
        Return o.BATString
    End Function
End Class
''' <summary>
''' Resumes the Last readers. Every class from 022 to 067 takes a Last, so the parameter type alone
''' never switches within this stretch.
''' </summary>
Friend NotInheritable Class StoredText022
    Friend Shared Function [Get](o As Last) As String
        Return o.CLbString
    End Function
End Class
Friend NotInheritable Class StoredText023
    Friend Shared Function [Get](o As Last) As String
        Return o.CLbfString
    End Function
End Class
Friend NotInheritable Class StoredText024
    Friend Shared Function [Get](o As Last) As String
        Return o.CLTWString
    End Function
End Class
Friend NotInheritable Class StoredText025
    Friend Shared Function [Get](o As Last) As String
        Return o.CLBWString
    End Function
End Class
Friend NotInheritable Class StoredText026
    Friend Shared Function [Get](o As Last) As String
        Return o.CLtString
    End Function
End Class
Friend NotInheritable Class StoredText027
    Friend Shared Function [Get](o As Last) As String
        Return o.CDpString
    End Function
End Class
''' <summary>
''' CDpExtendedString, read here, and CDpExtensionString, read by StoredText067, are two different
''' members. They differ only in one word. Swapping the classes would hand callers the other string
''' with no compile error, since both are strings on Last.
''' </summary>
Friend NotInheritable Class StoredText028
    Friend Shared Function [Get](o As Last) As String
        Return o.CDpExtendedString
    End Function
End Class
''' <summary>
''' The plain CHp member. Its Extension counterpart is read by StoredText066, near the end of the
''' Last run, not beside this class.
''' </summary>
Friend NotInheritable Class StoredText029
    Friend Shared Function [Get](o As Last) As String
        Return o.CHpString
    End Function
End Class
''' <summary>
''' Classes 030 to 033 read CHm, CHl, CAm and CAl. 034 to 037 read the Extension member of each in
''' the same order. 062 to 065 read the A-suffixed member of each, again in that order. For example,
''' 031, 035 and 063 all concern CHl.
''' </summary>
Friend NotInheritable Class StoredText030
    Friend Shared Function [Get](o As Last) As String
        Return o.CHmString
    End Function
End Class
Friend NotInheritable Class StoredText031
    Friend Shared Function [Get](o As Last) As String
        Return o.CHlString
    End Function
End Class
Friend NotInheritable Class StoredText032
    Friend Shared Function [Get](o As Last) As String
        Return o.CAmString
    End Function
End Class
Friend NotInheritable Class StoredText033
    Friend Shared Function [Get](o As Last) As String
        Return o.CAlString
    End Function
End Class
''' <summary>
''' The first of the Extension readers. It matches StoredText030 by position: 034 goes with 030 and
''' 037 goes with 033.
''' </summary>
Friend NotInheritable Class StoredText034
    Friend Shared Function [Get](o As Last) As String
        Return o.CHmExtensionString
    End Function
End Class
Friend NotInheritable Class StoredText035
    Friend Shared Function [Get](o As Last) As String
        Return o.CHlExtensionString
    End Function
End Class
Friend NotInheritable Class StoredText036
    Friend Shared Function [Get](o As Last) As String
        Return o.CAmExtensionString
    End Function
End Class
Friend NotInheritable Class StoredText037
    Friend Shared Function [Get](o As Last) As String
        Return o.CAlExtensionString
    End Function
End Class
Friend NotInheritable Class StoredText038
    Friend Shared Function [Get](o As Last) As String
        Return o.CHbString
    End Function
End Class
''' <summary>
''' Classes 039 to 053 mostly come in m, l, p triples per prefix, such as CBG, CIG, CWG and CA2G.
''' 042, 043 and 050 stand alone with no such suffix.
''' </summary>
Friend NotInheritable Class StoredText039
    Friend Shared Function [Get](o As Last) As String
        Return o.CBGmString
    End Function
End Class
Friend NotInheritable Class StoredText040
    Friend Shared Function [Get](o As Last) As String
        Return o.CBGlString
    End Function
End Class
Friend NotInheritable Class StoredText041
    Friend Shared Function [Get](o As Last) As String
        Return o.CBGpString
    End Function
End Class
Friend NotInheritable Class StoredText042
    Friend Shared Function [Get](o As Last) As String
        Return o.CLHGString
    End Function
End Class
Friend NotInheritable Class StoredText043
    Friend Shared Function [Get](o As Last) As String
        Return o.CSHGString
    End Function
End Class
Friend NotInheritable Class StoredText044
    Friend Shared Function [Get](o As Last) As String
        Return o.CIGmString
    End Function
End Class
Friend NotInheritable Class StoredText045
    Friend Shared Function [Get](o As Last) As String
        Return o.CIGlString
    End Function
End Class
Friend NotInheritable Class StoredText046
    Friend Shared Function [Get](o As Last) As String
        Return o.CIGpString
    End Function
End Class
Friend NotInheritable Class StoredText047
    Friend Shared Function [Get](o As Last) As String
        Return o.CWGmString
    End Function
End Class
Friend NotInheritable Class StoredText048
    Friend Shared Function [Get](o As Last) As String
        Return o.CWGlString
    End Function
End Class
Friend NotInheritable Class StoredText049
    Friend Shared Function [Get](o As Last) As String
        Return o.CWGpString
    End Function
End Class
Friend NotInheritable Class StoredText050
    Friend Shared Function [Get](o As Last) As String
        Return o.CW2GString
    End Function
End Class
Friend NotInheritable Class StoredText051
    Friend Shared Function [Get](o As Last) As String
        Return o.CA2GmString
    End Function
End Class
Friend NotInheritable Class StoredText052
    Friend Shared Function [Get](o As Last) As String
        Return o.CA2GlString
    End Function
End Class
Friend NotInheritable Class StoredText053
    Friend Shared Function [Get](o As Last) As String
        Return o.CA2GpString
    End Function
End Class
''' <summary>
''' Reads MmCSString from a Last. StoredText100 reads a member with the same name from an Insert.
''' Only the parameter type separates them, so the right class must match the object the caller
''' holds.
''' </summary>
Friend NotInheritable Class StoredText054
    Friend Shared Function [Get](o As Last) As String
        Return o.MmCSString
    End Function
End Class
''' <summary>
''' MlCSString on Last. StoredText099 reads the same-named member on Insert. The two values come
''' from different objects and are never compared here.
''' </summary>
Friend NotInheritable Class StoredText055
    Friend Shared Function [Get](o As Last) As String
        Return o.MlCSString
    End Function
End Class
Friend NotInheritable Class StoredText056
    Friend Shared Function [Get](o As Last) As String
        Return o.TmCSString
    End Function
End Class
Friend NotInheritable Class StoredText057
    Friend Shared Function [Get](o As Last) As String
        Return o.TlCSString
    End Function
End Class
Friend NotInheritable Class StoredText058
    Friend Shared Function [Get](o As Last) As String
        Return o.TCSFString
    End Function
End Class
''' <summary>
''' The lds suffix marks a separate member from CIGlString, read by 045. This class does not reach
''' 045's value.
''' </summary>
Friend NotInheritable Class StoredText059
    Friend Shared Function [Get](o As Last) As String
        Return o.CIGldsString
    End Function
End Class
''' <summary>
''' A separate member from CW2GString, read by 050. The mdi suffix selects its own member, and the
''' two are not linked here.
''' </summary>
Friend NotInheritable Class StoredText060
    Friend Shared Function [Get](o As Last) As String
        Return o.CW2GmdiString
    End Function
End Class
Friend NotInheritable Class StoredText061
    Friend Shared Function [Get](o As Last) As String
        Return o.CAStString
    End Function
End Class
''' <summary>
''' The A-suffixed reader for CHm. It forms the set 030, 034 and 062 described above.
''' </summary>
Friend NotInheritable Class StoredText062
    Friend Shared Function [Get](o As Last) As String
        Return o.CHmAString
    End Function
End Class
Friend NotInheritable Class StoredText063
    Friend Shared Function [Get](o As Last) As String
        Return o.CHlAString
    End Function
End Class
Friend NotInheritable Class StoredText064
    Friend Shared Function [Get](o As Last) As String
        Return o.CAmAString
    End Function
End Class
Friend NotInheritable Class StoredText065
    Friend Shared Function [Get](o As Last) As String
        Return o.CAlAString
    End Function
End Class
Friend NotInheritable Class StoredText066
    Friend Shared Function [Get](o As Last) As String
        Return o.CHpExtensionString
    End Function
End Class
''' <summary>
''' The last Last reader in the 022 run. StoredText013 to 021 come later in the file and also take
''' Last.
''' </summary>
Friend NotInheritable Class StoredText067
    Friend Shared Function [Get](o As Last) As String
        Return o.CDpExtensionString
    End Function
End Class
''' <summary>
''' The first Bottom reader. Every class from 068 to 088 takes a Bottom, so passing a Last or Insert
''' to these is not what they are bound for.
''' </summary>
Friend NotInheritable Class StoredText068
    Friend Shared Function [Get](o As Bottom) As String
        Return o.BodyMainString
    End Function
End Class
''' <summary>
''' BodyExtraString is separate from BodyMainString. This class reads only the Extra member and adds
''' nothing from 068.
''' </summary>
Friend NotInheritable Class StoredText069
    Friend Shared Function [Get](o As Bottom) As String
        Return o.BodyExtraString
    End Function
End Class
''' <summary>
''' OffsetBLTString lives on Bottom. BLTString, read by StoredText011, lives on Last. Nothing here
''' derives one from the other, so an offset value needs a Bottom even when the matching Last is at
''' hand.
''' </summary>
Friend NotInheritable Class StoredText070
    Friend Shared Function [Get](o As Bottom) As String
        Return o.OffsetBLTString
    End Function
End Class
''' <summary>
''' The Bottom member next to OffsetBLTString. Its Last-side name partner is BATString, read by
''' StoredText012.
''' </summary>
Friend NotInheritable Class StoredText071
    Friend Shared Function [Get](o As Bottom) As String
        Return o.OffsetBATString
    End Function
End Class
''' <summary>
''' The SubD member of the body main string on Bottom. StoredText068 reads the non-SubD member, and
''' the two are independent here.
''' </summary>
Friend NotInheritable Class StoredText072
    Friend Shared Function [Get](o As Bottom) As String
        Return o.BodyMainSubDString
    End Function
End Class
Friend NotInheritable Class StoredText073
    Friend Shared Function [Get](o As Bottom) As String
        Return o.ProfileString
    End Function
End Class
''' <summary>
''' Classes 074 to 078 read named curve members on Bottom. The Medial and Lateral quadrant members
''' are separate from the combined QuadrantCurveString read by 076, so no class here joins them.
''' </summary>
Friend NotInheritable Class StoredText074
    Friend Shared Function [Get](o As Bottom) As String
        Return o.MedialQuadrantCurveString
    End Function
End Class
Friend NotInheritable Class StoredText075
    Friend Shared Function [Get](o As Bottom) As String
        Return o.LateralQuadrantCurveString
    End Function
End Class
Friend NotInheritable Class StoredText076
    Friend Shared Function [Get](o As Bottom) As String
        Return o.QuadrantCurveString
    End Function
End Class
Friend NotInheritable Class StoredText077
    Friend Shared Function [Get](o As Bottom) As String
        Return o.MedialMidwayCurveString
    End Function
End Class
Friend NotInheritable Class StoredText078
    Friend Shared Function [Get](o As Bottom) As String
        Return o.LateralMidwayCurveString
    End Function
End Class
''' <summary>
''' Classes 079 to 088 read CS-prefixed members of Bottom. 081 to 088 are CSB members named in the
''' order HeelBack, Heel, Arch, Instep, Waist, Ball, Toe, ToeFront.
''' </summary>
Friend NotInheritable Class StoredText079
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBString
    End Function
End Class
Friend NotInheritable Class StoredText080
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSTString
    End Function
End Class
Friend NotInheritable Class StoredText081
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBHeelBackString
    End Function
End Class
Friend NotInheritable Class StoredText082
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBHeelString
    End Function
End Class
Friend NotInheritable Class StoredText083
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBArchString
    End Function
End Class
Friend NotInheritable Class StoredText084
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBInstepString
    End Function
End Class
Friend NotInheritable Class StoredText085
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBWaistString
    End Function
End Class
Friend NotInheritable Class StoredText086
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBBallString
    End Function
End Class
Friend NotInheritable Class StoredText087
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBToeString
    End Function
End Class
''' <summary>
''' The last Bottom reader. StoredText089 switches the parameter type to Insert.
''' </summary>
Friend NotInheritable Class StoredText088
    Friend Shared Function [Get](o As Bottom) As String
        Return o.CSBToeFrontString
    End Function
End Class
''' <summary>
''' The first Insert reader. Classes 089 to 102 all take an Insert.
''' </summary>
Friend NotInheritable Class StoredText089
    Friend Shared Function [Get](o As Insert) As String
        Return o.InsertTopString
    End Function
End Class
''' <summary>
''' A networked-surface member, distinct from InsertTopString read by 089. Each class returns only
''' its own member.
''' </summary>
Friend NotInheritable Class StoredText090
    Friend Shared Function [Get](o As Insert) As String
        Return o.InsertTopSurfaceNetworkedString
    End Function
End Class
Friend NotInheritable Class StoredText091
    Friend Shared Function [Get](o As Insert) As String
        Return o.InsertTopSubDString
    End Function
End Class
Friend NotInheritable Class StoredText092
    Friend Shared Function [Get](o As Insert) As String
        Return o.TopEdgeString
    End Function
End Class
''' <summary>
''' Classes 093 to 101 read CS-suffixed members of Insert. 093 to 095 are the H group, and 096 to
''' 098 are the numbered A1, A2, A3 members.
''' </summary>
Friend NotInheritable Class StoredText093
    Friend Shared Function [Get](o As Insert) As String
        Return o.HProfileCSString
    End Function
End Class
Friend NotInheritable Class StoredText094
    Friend Shared Function [Get](o As Insert) As String
        Return o.HContactCSString
    End Function
End Class
Friend NotInheritable Class StoredText095
    Friend Shared Function [Get](o As Insert) As String
        Return o.HCSString
    End Function
End Class
Friend NotInheritable Class StoredText096
    Friend Shared Function [Get](o As Insert) As String
        Return o.A1CSString
    End Function
End Class
Friend NotInheritable Class StoredText097
    Friend Shared Function [Get](o As Insert) As String
        Return o.A2CSString
    End Function
End Class
Friend NotInheritable Class StoredText098
    Friend Shared Function [Get](o As Insert) As String
        Return o.A3CSString
    End Function
End Class
''' <summary>
''' Insert's MlCSString. The same name on Last is read by StoredText055, so the parameter type picks
''' which value callers get.
''' </summary>
Friend NotInheritable Class StoredText099
    Friend Shared Function [Get](o As Insert) As String
        Return o.MlCSString
    End Function
End Class
''' <summary>
''' Insert's MmCSString. It pairs by name with StoredText054 on Last, and nothing here makes the two
''' agree.
''' </summary>
Friend NotInheritable Class StoredText100
    Friend Shared Function [Get](o As Insert) As String
        Return o.MmCSString
    End Function
End Class
Friend NotInheritable Class StoredText101
    Friend Shared Function [Get](o As Insert) As String
        Return o.TCSString
    End Function
End Class
''' <summary>
''' The last Insert reader. The next class, StoredText103, starts the Foot readers.
''' </summary>
Friend NotInheritable Class StoredText102
    Friend Shared Function [Get](o As Insert) As String
        Return o.SpineAnteriorString
    End Function
End Class
''' <summary>
''' The first Foot reader. Every class from 103 to 158 takes a Foot, and so does this one.
''' </summary>
Friend NotInheritable Class StoredText103
    Friend Shared Function [Get](o As Foot) As String
        Return o.FootString
    End Function
End Class
''' <summary>
''' Read separately from FootString, which is read by 103. Many Foot members come in a plain and
''' Original pair like this one. Each class reads just one side, so a caller needing both makes two
''' calls.
''' </summary>
Friend NotInheritable Class StoredText104
    Friend Shared Function [Get](o As Foot) As String
        Return o.FootOriginalString
    End Function
End Class
''' <summary>
''' Placed after 104, yet it takes a Last, not a Foot. Classes 013 to 021 resume the Last readers
''' that stopped at 012 earlier in the file.
''' </summary>
Friend NotInheritable Class StoredText013
    Friend Shared Function [Get](o As Last) As String
        Return o.Arch2GirthLocalString
    End Function
End Class
Friend NotInheritable Class StoredText014
    Friend Shared Function [Get](o As Last) As String
        Return o.ArchLocalString
    End Function
End Class
Friend NotInheritable Class StoredText015
    Friend Shared Function [Get](o As Last) As String
        Return o.InstepGirthLocalString
    End Function
End Class
Friend NotInheritable Class StoredText016
    Friend Shared Function [Get](o As Last) As String
        Return o.WaistGirthLocalString
    End Function
End Class
Friend NotInheritable Class StoredText017
    Friend Shared Function [Get](o As Last) As String
        Return o.Waist2GirthLocalString
    End Function
End Class
Friend NotInheritable Class StoredText018
    Friend Shared Function [Get](o As Last) As String
        Return o.BallGirthLocalString
    End Function
End Class
''' <summary>
''' The Local member for CLt. The non-Local CLtString is read by StoredText026, and the two are
''' separate here.
''' </summary>
Friend NotInheritable Class StoredText019
    Friend Shared Function [Get](o As Last) As String
        Return o.CLtLocalString
    End Function
End Class
''' <summary>
''' Unlike 013 to 019, this and 021 read members without a Local suffix. StoredText021 is the last
''' Last reader in the file.
''' </summary>
Friend NotInheritable Class StoredText020
    Friend Shared Function [Get](o As Last) As String
        Return o.LongHeelGirthString
    End Function
End Class
Friend NotInheritable Class StoredText021
    Friend Shared Function [Get](o As Last) As String
        Return o.ShortHeelGirthString
    End Function
End Class
''' <summary>
''' Back to Foot readers. 105 to 122 mostly alternate a plain member with its Original twin: odd
''' suffixes read the plain member and even suffixes read the Original.
''' </summary>
Friend NotInheritable Class StoredText105
    Friend Shared Function [Get](o As Foot) As String
        Return o.McxyString
    End Function
End Class
Friend NotInheritable Class StoredText106
    Friend Shared Function [Get](o As Foot) As String
        Return o.McxyOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText107
    Friend Shared Function [Get](o As Foot) As String
        Return o.McString
    End Function
End Class
Friend NotInheritable Class StoredText108
    Friend Shared Function [Get](o As Foot) As String
        Return o.McOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText109
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ5SxyString
    End Function
End Class
Friend NotInheritable Class StoredText110
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ5SxyOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText111
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ1SxyString
    End Function
End Class
Friend NotInheritable Class StoredText112
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ1SxyOriginalString
    End Function
End Class
''' <summary>
''' MaleolusMedialZY member. Its Original twin is read by 114, and the pairing follows the odd and
''' even rule above.
''' </summary>
Friend NotInheritable Class StoredText113
    Friend Shared Function [Get](o As Foot) As String
        Return o.MaleolusMedialZYString
    End Function
End Class
Friend NotInheritable Class StoredText114
    Friend Shared Function [Get](o As Foot) As String
        Return o.MaleolusMedialZYOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText115
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorString
    End Function
End Class
Friend NotInheritable Class StoredText116
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorOriginalString
    End Function
End Class
''' <summary>
''' The xy member is separate from HeelPosteriorString, read by 115. Each of the four HeelPosterior
''' variants in 115 to 118 has its own class.
''' </summary>
Friend NotInheritable Class StoredText117
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorxyString
    End Function
End Class
Friend NotInheritable Class StoredText118
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorxyOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText119
    Friend Shared Function [Get](o As Foot) As String
        Return o.ToeAnteriorString
    End Function
End Class
Friend NotInheritable Class StoredText120
    Friend Shared Function [Get](o As Foot) As String
        Return o.ToeAnteriorOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText121
    Friend Shared Function [Get](o As Foot) As String
        Return o.ToeAnteriorxyString
    End Function
End Class
Friend NotInheritable Class StoredText122
    Friend Shared Function [Get](o As Foot) As String
        Return o.ToeAnteriorxyOriginalString
    End Function
End Class
''' <summary>
''' Classes 123 to 148 read XY members that, apart from 128 and 130, have no Original twin in this
''' file.
''' </summary>
Friend NotInheritable Class StoredText123
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ1MedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText124
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ5LateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText125
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ1PosteriorMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText126
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ5PosteriorLateralXYString
    End Function
End Class
''' <summary>
''' The name here ends in xy, while 128's ends in XYOriginal. VB binds identifiers without regard to
''' case, so a member of Foot renamed only in letter case still binds here unchanged.
''' </summary>
Friend NotInheritable Class StoredText127
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelLateralxyString
    End Function
End Class
Friend NotInheritable Class StoredText128
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelLateralXYOriginalString
    End Function
End Class
''' <summary>
''' Same case rule as 127. The lower-case xy here and the XY in 130 do not need to match the casing
''' of the declared members.
''' </summary>
Friend NotInheritable Class StoredText129
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelMedialxyString
    End Function
End Class
Friend NotInheritable Class StoredText130
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelMedialXYOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText131
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorLateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText132
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText133
    Friend Shared Function [Get](o As Foot) As String
        Return o.PosteriorArchLateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText134
    Friend Shared Function [Get](o As Foot) As String
        Return o.PosteriorArchMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText135
    Friend Shared Function [Get](o As Foot) As String
        Return o.ArchLateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText136
    Friend Shared Function [Get](o As Foot) As String
        Return o.ArchMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText137
    Friend Shared Function [Get](o As Foot) As String
        Return o.AnteriorArchLateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText138
    Friend Shared Function [Get](o As Foot) As String
        Return o.AnteriorArchMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText139
    Friend Shared Function [Get](o As Foot) As String
        Return o.FirstToeMedialXYString
    End Function
End Class
Friend NotInheritable Class StoredText140
    Friend Shared Function [Get](o As Foot) As String
        Return o.FifthToeLateralXYString
    End Function
End Class
Friend NotInheritable Class StoredText141
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ1InferiorXYString
    End Function
End Class
Friend NotInheritable Class StoredText142
    Friend Shared Function [Get](o As Foot) As String
        Return o.MPJ5InferiorXYString
    End Function
End Class
Friend NotInheritable Class StoredText143
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelInferiorXYString
    End Function
End Class
Friend NotInheritable Class StoredText144
    Friend Shared Function [Get](o As Foot) As String
        Return o.FirstToeInferiorXYString
    End Function
End Class
''' <summary>
''' MaxAnteriorXY member, distinct from FirstToeAnteriorXY and SecondToeAnteriorXY read by 146 and
''' 147. Each is a separate value on Foot, and this class does not compute a maximum.
''' </summary>
Friend NotInheritable Class StoredText145
    Friend Shared Function [Get](o As Foot) As String
        Return o.MaxAnteriorXYString
    End Function
End Class
Friend NotInheritable Class StoredText146
    Friend Shared Function [Get](o As Foot) As String
        Return o.FirstToeAnteriorXYString
    End Function
End Class
Friend NotInheritable Class StoredText147
    Friend Shared Function [Get](o As Foot) As String
        Return o.SecondToeAnteriorXYString
    End Function
End Class
Friend NotInheritable Class StoredText148
    Friend Shared Function [Get](o As Foot) As String
        Return o.ToeSpringContactXYString
    End Function
End Class
''' <summary>
''' Classes 149 to 152 repeat the four-way pattern of 115 to 118 for SecondToeBase: plain, Original,
''' xy, and xy Original.
''' </summary>
Friend NotInheritable Class StoredText149
    Friend Shared Function [Get](o As Foot) As String
        Return o.SecondToeBaseString
    End Function
End Class
Friend NotInheritable Class StoredText150
    Friend Shared Function [Get](o As Foot) As String
        Return o.SecondToeBaseOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText151
    Friend Shared Function [Get](o As Foot) As String
        Return o.SecondToeBasexyString
    End Function
End Class
Friend NotInheritable Class StoredText152
    Friend Shared Function [Get](o As Foot) As String
        Return o.SecondToeBasexyOriginalString
    End Function
End Class
''' <summary>
''' Plain and Original BallLinePoint members, read by 153 and 154. This class reads the plain one
''' only.
''' </summary>
Friend NotInheritable Class StoredText153
    Friend Shared Function [Get](o As Foot) As String
        Return o.BallLinePointString
    End Function
End Class
Friend NotInheritable Class StoredText154
    Friend Shared Function [Get](o As Foot) As String
        Return o.BallLinePointOriginalString
    End Function
End Class
Friend NotInheritable Class StoredText155
    Friend Shared Function [Get](o As Foot) As String
        Return o.HeelPosteriorContactXYString
    End Function
End Class
Friend NotInheritable Class StoredText156
    Friend Shared Function [Get](o As Foot) As String
        Return o.TrochleaLateralAnteriorString
    End Function
End Class
''' <summary>
''' The last pair in the file, with Cun1xz in 157 and its Original in 158. Both take a Foot, and
''' like every class here each reads one member with nothing added.
''' </summary>
Friend NotInheritable Class StoredText157
    Friend Shared Function [Get](o As Foot) As String
        Return o.Cun1xzString
    End Function
End Class
Friend NotInheritable Class StoredText158
    Friend Shared Function [Get](o As Foot) As String
        Return o.Cun1xzOriginalString
    End Function
End Class
