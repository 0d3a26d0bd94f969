' Rebuilds Rhino geometry stored as text on several settings objects. Each stored string is parsed
' back into a Brep, SubD, NurbsCurve, Surface, Mesh or Point3d and written into the paired
' geometry slot on the same object. Every restore step has the same shape: read the text, skip it
' when it is Nothing, parse it with GeometryCaster or NurbsCurveCaster, cast it to the expected
' type and Set the result. Flags read from the settings objects decide which slots are touched, so
' only one of several Brep and SubD variants is rebuilt per call. The closing block deserializes
' points with Json.NET and is the only part wrapped in exception handling.
Imports Newtonsoft.Json
Imports Rhino.Geometry
Imports Rhino.PlugIns

Namespace BrariRex
    Partial Public Class BrariRexPlugIn
        Inherits PlugIn

        ''' <summary>
        ''' Each settings object is fetched again through its accessor (LastSettingsSource.Get(Me)
        ''' and its siblings) on every read and write instead of being kept in a local. Every slot
        ''' is therefore read from and written to whatever object the accessor returns at that
        ''' moment. Nothing is returned; the only effect is the set of slots changed in place.
        ''' </summary>
        Public Sub GetGeometryFromStoredString()
            ' This is the text-to-geometry pattern used throughout. A Nothing text leaves the
            ' existing Brep untouched, so missing data never clears a slot. DirectCast does no
            ' conversion: if GeometryCaster.Parse yields an object that is not a Brep, an
            ' InvalidCastException is thrown. With no handler here, the exception leaves the
            ' method before any later slot is restored.
            If BrepStoreReader.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then BrepStoreWriter.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(BrepStoreReader.Get(LastSettingsSource.Get(Me))), Brep))

            ' Each Boolean flag is mapped to 1 or 0 and compared with the integer from
            ' DataTables.GetInt(0), and the two nested comparisons pick exactly one of slots 001
            ' to 004. If both FlagSettingsReader.Check and CurveClassifier.Check map to the same
            ' number as DataTables.GetInt(0), slot 001 is rebuilt. If only the first matches, slot
            ' 002 is rebuilt; if only the second, slot 003; if neither, slot 004.
            If If(FlagSettingsReader.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                ' The CurveClassifier comparison is repeated at every inner branch in this method.
                ' A match always selects the odd-numbered slot of its pair and a mismatch the
                ' even-numbered one.
                If If(CurveClassifier.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                    ' Only the slot chosen by the two flags is restored. The other three keep
                    ' whatever they held before and are neither cleared nor parsed.
                    If StoredText001.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry001.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText001.Get(LastSettingsSource.Get(Me))), Brep))
                Else
                    ' This is the mismatch side of the first pair. It is reached when the first
                    ' flag matched but CurveClassifier did not.
                    If StoredText002.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry002.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText002.Get(LastSettingsSource.Get(Me))), Brep))
                End If
            Else
                ' This is the second half of the four-way choice, reached when
                ' FlagSettingsReader's mapped value differs from DataTables.GetInt(0). The inner
                ' comparison again picks slot 003 on a match and slot 004 otherwise.
                If If(CurveClassifier.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                    If StoredText003.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry003.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText003.Get(LastSettingsSource.Get(Me))), Brep))
                Else
                    If StoredText004.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry004.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText004.Get(LastSettingsSource.Get(Me))), Brep))
                End If
            End If

            ' All SubD restoration here sits behind SubDEnabledCheck on the LastSettingsSource
            ' object. When that check is False, slots 005 to 008 are not touched at all, whatever
            ' the two flags say.
            If SubDEnabledCheck.Check(LastSettingsSource.Get(Me)) Then
                ' The same four-way choice as for the Brep slots is repeated with identical flag
                ' comparisons. Given the same flag results, the SubD slot picked is in the same
                ' position as the Brep slot picked: the combination that chose 003 above chooses
                ' 007 here.
                If If(FlagSettingsReader.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                    If If(CurveClassifier.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                        ' These slots cast to SubD rather than Brep, so a stored text that parses
                        ' to a Brep makes DirectCast throw here.
                        If StoredText005.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry005.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText005.Get(LastSettingsSource.Get(Me))), SubD))
                    Else
                        If StoredText006.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry006.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText006.Get(LastSettingsSource.Get(Me))), SubD))
                    End If
                Else
                    ' This mirrors the Brep branch above: slot 007 on a match, slot 008 otherwise.
                    If If(CurveClassifier.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                        If StoredText007.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry007.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText007.Get(LastSettingsSource.Get(Me))), SubD))
                    Else
                        If StoredText008.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry008.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText008.Get(LastSettingsSource.Get(Me))), SubD))
                    End If
                End If
            End If

            ' Slots 009 and 010 are restored whenever their text is present, independent of any
            ' flag.
            If StoredText009.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry009.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText009.Get(LastSettingsSource.Get(Me))), Brep))
            If StoredText010.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry010.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText010.Get(LastSettingsSource.Get(Me))), Brep))

            ' Only CurveClassifier decides here. A match with DataTables.GetInt(0) restores 011,
            ' otherwise 012, regardless of FlagSettingsReader.
            If If(CurveClassifier.Check(LastSettingsSource.Get(Me)), 1, 0) = DataTables.GetInt(0) Then
                If StoredText011.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry011.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText011.Get(LastSettingsSource.Get(Me))), Brep))
            Else
                If StoredText012.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry012.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText012.Get(LastSettingsSource.Get(Me))), Brep))
            End If

            ' Slots 013 to 021 use NurbsCurveCaster.Parse, and its result goes to the setter
            ' without a DirectCast. The parser's own return type therefore has to fit what these
            ' slots accept, and a change to that parser's signature affects all nine lines.
            If StoredText013.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry013.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText013.Get(LastSettingsSource.Get(Me))))
            If StoredText014.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry014.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText014.Get(LastSettingsSource.Get(Me))))
            If StoredText015.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry015.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText015.Get(LastSettingsSource.Get(Me))))
            If StoredText016.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry016.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText016.Get(LastSettingsSource.Get(Me))))
            If StoredText017.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry017.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText017.Get(LastSettingsSource.Get(Me))))
            If StoredText018.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry018.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText018.Get(LastSettingsSource.Get(Me))))
            If StoredText019.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry019.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText019.Get(LastSettingsSource.Get(Me))))
            If StoredText020.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry020.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText020.Get(LastSettingsSource.Get(Me))))
            If StoredText021.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry021.Set(LastSettingsSource.Get(Me), NurbsCurveCaster.Parse(StoredText021.Get(LastSettingsSource.Get(Me))))
            ' From here on, the curve slots go through the general GeometryCaster and are cast to
            ' NurbsCurve. A parsed object of any other curve class fails the cast and stops the
            ' method.
            If StoredText022.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry022.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText022.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            ' The target here is ShellHolder008 rather than a StoredGeometry slot numbered like
            ' its text. The same break in the naming pattern occurs for texts 038, 054 and 055, so
            ' edits that rely on matching numbers must keep those four targets.
            If StoredText023.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then ShellHolder008.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText023.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText024.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry024.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText024.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText025.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry025.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText025.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText026.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry026.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText026.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText027.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry027.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText027.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText028.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry028.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText028.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText029.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry029.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText029.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText030.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry030.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText030.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText031.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry031.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText031.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText032.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry032.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText032.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText033.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry033.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText033.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText034.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry034.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText034.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText035.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry035.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText035.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText036.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry036.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText036.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText037.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry037.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText037.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            ' Text 038 feeds ShellHolder006, another target outside the StoredGeometry numbering.
            If StoredText038.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then ShellHolder006.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText038.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText039.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry039.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText039.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText040.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry040.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText040.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText041.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry041.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText041.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText042.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry042.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText042.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText043.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry043.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText043.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText044.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry044.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText044.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText045.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry045.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText045.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText046.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry046.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText046.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText047.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry047.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText047.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText048.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry048.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText048.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText049.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry049.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText049.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText050.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry050.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText050.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText051.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry051.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText051.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText052.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry052.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText052.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText053.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry053.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText053.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            ' Texts 054 and 055 feed ShellHolder004 and ShellHolder002. The holder numbers run
            ' downward and do not follow the text order.
            If StoredText054.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then ShellHolder004.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText054.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText055.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then ShellHolder002.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText055.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText056.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry056.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText056.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText057.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry057.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText057.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText058.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry058.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText058.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText059.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry059.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText059.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            If StoredText060.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry060.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText060.Get(LastSettingsSource.Get(Me))), NurbsCurve))

            ' Here CurveClassifier.Check is used directly as a Boolean instead of being compared
            ' with DataTables.GetInt(0). The 061-067 gate and the 011/012 choice are therefore
            ' decided by the same check through different tests, and changing one test does not
            ' change the other.
            If CurveClassifier.Check(LastSettingsSource.Get(Me)) Then
                If StoredText061.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry061.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText061.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText062.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry062.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText062.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText063.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry063.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText063.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText064.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry064.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText064.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText065.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry065.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText065.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText066.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry066.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText066.Get(LastSettingsSource.Get(Me))), NurbsCurve))
                If StoredText067.Get(LastSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry067.Set(LastSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText067.Get(LastSettingsSource.Get(Me))), NurbsCurve))
            End If

            ' The bottom group reads its texts from, and writes its slots to, the object from
            ' BottomSettingsSource. The whole group is skipped when BrepExistenceCheck reports
            ' False for that object.
            If BrepExistenceCheck.Check(BottomSettingsSource.Get(Me)) Then
                ' Four Brep slots (068 to 071) come first, then the single SubD slot, then sixteen
                ' curve slots. None of these lines is guarded, so an exception in an early slot
                ' leaves all later bottom, insert and foot slots unrestored.
                If StoredText068.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry068.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText068.Get(BottomSettingsSource.Get(Me))), Brep))
                If StoredText069.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry069.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText069.Get(BottomSettingsSource.Get(Me))), Brep))
                If StoredText070.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry070.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText070.Get(BottomSettingsSource.Get(Me))), Brep))
                If StoredText071.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry071.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText071.Get(BottomSettingsSource.Get(Me))), Brep))
                ' The SubD gate is read from the LastSettingsSource object, not from the bottom
                ' object being restored. Slot 072 therefore follows the same enable state as slots
                ' 005 to 008.
                If SubDEnabledCheck.Check(LastSettingsSource.Get(Me)) Then
                    If StoredText072.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry072.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText072.Get(BottomSettingsSource.Get(Me))), SubD))
                End If
                ' Curve slots 073 to 088 read and write the bottom object only, unlike the SubD
                ' gate above them, which consults the LastSettingsSource object.
                If StoredText073.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry073.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText073.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText074.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry074.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText074.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText075.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry075.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText075.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText076.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry076.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText076.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText077.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry077.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText077.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText078.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry078.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText078.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText079.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry079.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText079.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText080.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry080.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText080.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText081.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry081.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText081.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText082.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry082.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText082.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText083.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry083.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText083.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText084.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry084.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText084.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText085.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry085.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText085.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText086.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry086.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText086.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText087.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry087.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText087.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
                If StoredText088.Get(BottomSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry088.Set(BottomSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText088.Get(BottomSettingsSource.Get(Me))), NurbsCurve))
            End If

            ' The insert group works the same way on the object from InsertSettingsSource, gated
            ' by InsertEnabledCheck on that object. It is independent of the bottom group, so
            ' either group can be restored without the other.
            If InsertEnabledCheck.Check(InsertSettingsSource.Get(Me)) Then
                ' Text 089 goes to ObjectAttacher, cast to Brep, rather than to a slot named after
                ' its number.
                If StoredText089.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then ObjectAttacher.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText089.Get(InsertSettingsSource.Get(Me))), Brep))
                ' This is the one slot in the method cast to Surface, so parsed geometry of any
                ' other type fails the cast here.
                If StoredText090.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry090.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText090.Get(InsertSettingsSource.Get(Me))), Surface))
                ' As in the bottom group, this SubD slot is gated by SubDEnabledCheck on the
                ' LastSettingsSource object, not on the insert object.
                If SubDEnabledCheck.Check(LastSettingsSource.Get(Me)) Then
                    If StoredText091.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry091.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText091.Get(InsertSettingsSource.Get(Me))), SubD))
                End If
                ' Eleven curve slots, 092 to 102, are all cast to NurbsCurve and read from and
                ' written to the insert object.
                If StoredText092.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry092.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText092.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText093.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry093.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText093.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText094.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry094.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText094.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText095.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry095.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText095.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText096.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry096.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText096.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText097.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry097.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText097.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText098.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry098.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText098.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText099.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry099.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText099.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText100.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry100.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText100.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText101.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry101.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText101.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
                If StoredText102.Get(InsertSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry102.Set(InsertSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText102.Get(InsertSettingsSource.Get(Me))), NurbsCurve))
            End If

            ' The foot group is gated by FlagCheck on the DocumentSettingsSource object, yet its
            ' texts and slots live on the FootSettingsSource object. The two accessors are called
            ' separately on every use.
            If FlagCheck.Check(DocumentSettingsSource.Get(Me)) Then
                ' The document setting string is compared with three StringTable entries, and the
                ' meshes are restored when any comparison returns the number DataTables.GetInt(0)
                ' returns. VB's Or does not short-circuit, so all three comparisons run, each
                ' reading the setting again, even after an earlier one succeeds.
                If SingletonHolder574.Compare(DocumentSettingsReader.Get(DocumentSettingsSource.Get(Me)), StringTable.Get(63983), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.Compare(DocumentSettingsReader.Get(DocumentSettingsSource.Get(Me)), StringTable.Get(62338), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Or SingletonHolder574.Compare(DocumentSettingsReader.Get(DocumentSettingsSource.Get(Me)), StringTable.Get(62447), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    ' The two Mesh slots sit outside the Try below. A failed cast or parse here
                    ' escapes the method just like the earlier slots, while only the points that
                    ' follow are covered by the handler.
                    If StoredText103.Get(FootSettingsSource.Get(Me)) IsNot Nothing Then MeshStoreWriter.Set(FootSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText103.Get(FootSettingsSource.Get(Me))), Mesh))
                    ' This second mesh slot is handled independently of whether the first mesh
                    ' text was present.
                    If StoredText104.Get(FootSettingsSource.Get(Me)) IsNot Nothing Then StoredGeometry104.Set(FootSettingsSource.Get(Me), DirectCast(GeometryCaster.Parse(StoredText104.Get(FootSettingsSource.Get(Me))), Mesh))
                End If
                ' Only the point parsing is guarded. Any exception thrown while deserializing or
                ' storing a point is logged, ErrorRecovery.Clear is called, and the method then
                ' ends.
                Try
                    ' parsePoint turns one stored JSON string into a Point3d. Point3d is a
                    ' structure, so Return Nothing yields its default value, the origin (0,0,0),
                    ' rather than a null. A text judged empty therefore still overwrites its slot
                    ' with the origin.
                    Dim parsePoint = Function(json As String) As Point3d
                                         ' The emptiness rule belongs to JsonPointValidator. Only
                                         ' strings for which IsEmpty returns False reach Json.NET.
                                         If JsonPointValidator.IsEmpty(json) Then
                                             Return Nothing
                                         Else
                                             ' Json.NET fills the Point3d from the JSON object's
                                             ' members. Malformed JSON throws and is caught by the
                                             ' handler below.
                                             Return JsonConvert.DeserializeObject(Of Point3d)(json)
                                         End If
                                     End Function
                    ' Point slots have no Nothing check of their own. How a Nothing text is
                    ' treated depends entirely on JsonPointValidator.IsEmpty; if it lets the text
                    ' through, the Json.NET call throws and the handler runs.
                    StoredPoint105.Set(FootSettingsSource.Get(Me), parsePoint(StoredText105.Get(FootSettingsSource.Get(Me))))
                    ' The 54 point slots, 105 to 158, run strictly in order. If one throws, those
                    ' already assigned in this call keep their new values and the remaining ones
                    ' keep what they held before.
                    StoredPoint106.Set(FootSettingsSource.Get(Me), parsePoint(StoredText106.Get(FootSettingsSource.Get(Me))))
                    StoredPoint107.Set(FootSettingsSource.Get(Me), parsePoint(StoredText107.Get(FootSettingsSource.Get(Me))))
                    StoredPoint108.Set(FootSettingsSource.Get(Me), parsePoint(StoredText108.Get(FootSettingsSource.Get(Me))))
                    StoredPoint109.Set(FootSettingsSource.Get(Me), parsePoint(StoredText109.Get(FootSettingsSource.Get(Me))))
                    StoredPoint110.Set(FootSettingsSource.Get(Me), parsePoint(StoredText110.Get(FootSettingsSource.Get(Me))))
                    StoredPoint111.Set(FootSettingsSource.Get(Me), parsePoint(StoredText111.Get(FootSettingsSource.Get(Me))))
                    StoredPoint112.Set(FootSettingsSource.Get(Me), parsePoint(StoredText112.Get(FootSettingsSource.Get(Me))))
                    StoredPoint113.Set(FootSettingsSource.Get(Me), parsePoint(StoredText113.Get(FootSettingsSource.Get(Me))))
                    StoredPoint114.Set(FootSettingsSource.Get(Me), parsePoint(StoredText114.Get(FootSettingsSource.Get(Me))))
                    StoredPoint115.Set(FootSettingsSource.Get(Me), parsePoint(StoredText115.Get(FootSettingsSource.Get(Me))))
                    StoredPoint116.Set(FootSettingsSource.Get(Me), parsePoint(StoredText116.Get(FootSettingsSource.Get(Me))))
                    StoredPoint117.Set(FootSettingsSource.Get(Me), parsePoint(StoredText117.Get(FootSettingsSource.Get(Me))))
                    StoredPoint118.Set(FootSettingsSource.Get(Me), parsePoint(StoredText118.Get(FootSettingsSource.Get(Me))))
                    StoredPoint119.Set(FootSettingsSource.Get(Me), parsePoint(StoredText119.Get(FootSettingsSource.Get(Me))))
                    StoredPoint120.Set(FootSettingsSource.Get(Me), parsePoint(StoredText120.Get(FootSettingsSource.Get(Me))))
                    StoredPoint121.Set(FootSettingsSource.Get(Me), parsePoint(StoredText121.Get(FootSettingsSource.Get(Me))))
                    StoredPoint122.Set(FootSettingsSource.Get(Me), parsePoint(StoredText122.Get(FootSettingsSource.Get(Me))))
                    StoredPoint123.Set(FootSettingsSource.Get(Me), parsePoint(StoredText123.Get(FootSettingsSource.Get(Me))))
                    StoredPoint124.Set(FootSettingsSource.Get(Me), parsePoint(StoredText124.Get(FootSettingsSource.Get(Me))))
                    StoredPoint125.Set(FootSettingsSource.Get(Me), parsePoint(StoredText125.Get(FootSettingsSource.Get(Me))))
                    StoredPoint126.Set(FootSettingsSource.Get(Me), parsePoint(StoredText126.Get(FootSettingsSource.Get(Me))))
                    StoredPoint127.Set(FootSettingsSource.Get(Me), parsePoint(StoredText127.Get(FootSettingsSource.Get(Me))))
                    StoredPoint128.Set(FootSettingsSource.Get(Me), parsePoint(StoredText128.Get(FootSettingsSource.Get(Me))))
                    StoredPoint129.Set(FootSettingsSource.Get(Me), parsePoint(StoredText129.Get(FootSettingsSource.Get(Me))))
                    StoredPoint130.Set(FootSettingsSource.Get(Me), parsePoint(StoredText130.Get(FootSettingsSource.Get(Me))))
                    StoredPoint131.Set(FootSettingsSource.Get(Me), parsePoint(StoredText131.Get(FootSettingsSource.Get(Me))))
                    StoredPoint132.Set(FootSettingsSource.Get(Me), parsePoint(StoredText132.Get(FootSettingsSource.Get(Me))))
                    StoredPoint133.Set(FootSettingsSource.Get(Me), parsePoint(StoredText133.Get(FootSettingsSource.Get(Me))))
                    StoredPoint134.Set(FootSettingsSource.Get(Me), parsePoint(StoredText134.Get(FootSettingsSource.Get(Me))))
                    StoredPoint135.Set(FootSettingsSource.Get(Me), parsePoint(StoredText135.Get(FootSettingsSource.Get(Me))))
                    StoredPoint136.Set(FootSettingsSource.Get(Me), parsePoint(StoredText136.Get(FootSettingsSource.Get(Me))))
                    StoredPoint137.Set(FootSettingsSource.Get(Me), parsePoint(StoredText137.Get(FootSettingsSource.Get(Me))))
                    StoredPoint138.Set(FootSettingsSource.Get(Me), parsePoint(StoredText138.Get(FootSettingsSource.Get(Me))))
                    StoredPoint139.Set(FootSettingsSource.Get(Me), parsePoint(StoredText139.Get(FootSettingsSource.Get(Me))))
                    StoredPoint140.Set(FootSettingsSource.Get(Me), parsePoint(StoredText140.Get(FootSettingsSource.Get(Me))))
                    StoredPoint141.Set(FootSettingsSource.Get(Me), parsePoint(StoredText141.Get(FootSettingsSource.Get(Me))))
                    StoredPoint142.Set(FootSettingsSource.Get(Me), parsePoint(StoredText142.Get(FootSettingsSource.Get(Me))))
                    StoredPoint143.Set(FootSettingsSource.Get(Me), parsePoint(StoredText143.Get(FootSettingsSource.Get(Me))))
                    StoredPoint144.Set(FootSettingsSource.Get(Me), parsePoint(StoredText144.Get(FootSettingsSource.Get(Me))))
                    StoredPoint145.Set(FootSettingsSource.Get(Me), parsePoint(StoredText145.Get(FootSettingsSource.Get(Me))))
                    StoredPoint146.Set(FootSettingsSource.Get(Me), parsePoint(StoredText146.Get(FootSettingsSource.Get(Me))))
                    StoredPoint147.Set(FootSettingsSource.Get(Me), parsePoint(StoredText147.Get(FootSettingsSource.Get(Me))))
                    StoredPoint148.Set(FootSettingsSource.Get(Me), parsePoint(StoredText148.Get(FootSettingsSource.Get(Me))))
                    StoredPoint149.Set(FootSettingsSource.Get(Me), parsePoint(StoredText149.Get(FootSettingsSource.Get(Me))))
                    StoredPoint150.Set(FootSettingsSource.Get(Me), parsePoint(StoredText150.Get(FootSettingsSource.Get(Me))))
                    StoredPoint151.Set(FootSettingsSource.Get(Me), parsePoint(StoredText151.Get(FootSettingsSource.Get(Me))))
                    StoredPoint152.Set(FootSettingsSource.Get(Me), parsePoint(StoredText152.Get(FootSettingsSource.Get(Me))))
                    StoredPoint153.Set(FootSettingsSource.Get(Me), parsePoint(StoredText153.Get(FootSettingsSource.Get(Me))))
                    StoredPoint154.Set(FootSettingsSource.Get(Me), parsePoint(StoredText154.Get(FootSettingsSource.Get(Me))))
                    StoredPoint155.Set(FootSettingsSource.Get(Me), parsePoint(StoredText155.Get(FootSettingsSource.Get(Me))))
                    StoredPoint156.Set(FootSettingsSource.Get(Me), parsePoint(StoredText156.Get(FootSettingsSource.Get(Me))))
                    StoredPoint157.Set(FootSettingsSource.Get(Me), parsePoint(StoredText157.Get(FootSettingsSource.Get(Me))))
                    ' This is the last point slot. Once it completes, the Try exits normally and
                    ' the handler does not run.
                    StoredPoint158.Set(FootSettingsSource.Get(Me), parsePoint(StoredText158.Get(FootSettingsSource.Get(Me))))
                Catch ex As Exception
                    ' The exception is logged and not rethrown, so a caller cannot tell from this
                    ' method that the point restore stopped part-way.
                    ErrorLogger.Log(ex)
                    ' Clear runs after the log call. Point slots assigned before the failure are
                    ' not reset by this method.
                    ErrorRecovery.Clear()
                End Try
            End If
        End Sub

    End Class
End Namespace
