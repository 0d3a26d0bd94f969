' Copies the plug-in's cached geometry, settings and points into string slots as JSON text. The
' single method runs through a fixed list of source holders. Each holder is read through a
' settings object that an accessor returns when called with the plug-in instance. When a source
' currently holds a value, its text goes into a paired string slot. Geometry goes through
' GeometryJsonSerializer with one shared Rhino serialization options object, plain settings
' through Json.NET, and points through Point3dJsonWriter. Flags read from the same settings
' objects decide which groups of slots are written, and a slot whose source is empty keeps its
' earlier text.
Imports Newtonsoft.Json
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.DocObjects
Imports Rhino.DocObjects.Tables
Imports Rhino.Display
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections
Imports Rhino.Input.Custom
Imports Rhino.PlugIns
Imports Rhino.UI
Imports System.IO
Imports System.Net.Http


Namespace BrariRex
Partial Public Class BrariRexPlugIn
    Inherits Rhino.PlugIns.PlugIn


    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the SetValue calls. The work
    ''' runs in a fixed order of sections. First come the flag-dependent and general slots on
    ''' LastSettingsSource. Then come a block gated on BottomSettingsSource, a block gated on
    ''' InsertSettingsSource, and finally a block gated on DocumentSettingsSource that writes
    ''' through FootSettingsSource. Each accessor is called again for every single read and write
    ''' instead of being kept in a local, so each step uses whatever object the accessor returns at
    ''' that moment.
    ''' </summary>
    Public Sub StoreGeometriesAsJsonStrings()

        ' Default-constructed Rhino serialization options, shared by every GeometryJsonSerializer
        ' call in the method. Setting a property on it changes the output of all geometry slots at
        ' once. The point writes in the last section do not receive this object.
        Dim so As New Rhino.FileIO.SerializationOptions()
        ' This is the pattern used for each geometry slot. The source is read once for the Nothing
        ' test and again for the value that is serialized, so a getter that does work runs twice.
        ' When the source is Nothing, the target string is not touched and keeps the text from an
        ' earlier call rather than being cleared.
        If GeometryCache01.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString01.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache01.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' FlagSettingsReader.Read and CurveClassifier.Classify are each turned into 1 or 0 and
        ' compared with IntTable.GetInt(0), giving four combinations. Only one of GeometryCache02
        ' to GeometryCache05 is looked at per call, so only its JsonString02 to JsonString05
        ' partner can change. For example, a Read whose 1/0 form equals the table entry and a
        ' Classify whose form does not lead to GeometryCache03 and JsonString03.
        If If(FlagSettingsReader.Read(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
            ' Inner split on the classifier within the matching Read case: a matching Classify
            ' selects GeometryCache02 into JsonString02; otherwise the Else takes GeometryCache03
            ' into JsonString03.
            If If(CurveClassifier.Classify(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
                If GeometryCache02.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString02.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache02.GetValue(LastSettingsSource.Get(Me)), so))
                End If
            Else
                ' Reached when Read matched but Classify did not. Only JsonString03 can be written
                ' in this case, and JsonString02, 04 and 05 keep their previous contents.
                If GeometryCache03.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString03.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache03.GetValue(LastSettingsSource.Get(Me)), so))
                End If
            End If
        Else
            ' Same classifier test in the non-matching Read case. A match selects GeometryCache04
            ' into JsonString04; otherwise GeometryCache05 goes into JsonString05. On any one path
            ' Classify is called once in this four-way choice.
            If If(CurveClassifier.Classify(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
                If GeometryCache04.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString04.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache04.GetValue(LastSettingsSource.Get(Me)), so))
                End If
            Else
                ' Reached only when neither flag's 1/0 form equals IntTable.GetInt(0).
                If GeometryCache05.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString05.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache05.GetValue(LastSettingsSource.Get(Me)), so))
                End If
            End If
        End If
        ' Slots 06 to 09 repeat the same four-way choice, but only when SubDEnabledCheck reports
        ' enabled; otherwise none of JsonString06 to JsonString09 changes. Read and Classify are
        ' evaluated again here, so the branch taken matches the one above only if they return the
        ' same results on both calls.
        If SubDEnabledCheck.IsEnabled(LastSettingsSource.Get(Me)) Then
            ' Same Read test as the first choice, now selecting among GeometryCache06 to
            ' GeometryCache09 instead of 02 to 05.
            If If(FlagSettingsReader.Read(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
                If If(CurveClassifier.Classify(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
                    If GeometryCache06.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                        JsonString06.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache06.GetValue(LastSettingsSource.Get(Me)), so))
                    End If
                Else
                    ' Read matched and Classify did not: GeometryCache07 goes to JsonString07,
                    ' mirroring the GeometryCache03 case above.
                    If GeometryCache07.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                        JsonString07.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache07.GetValue(LastSettingsSource.Get(Me)), so))
                    End If
                End If
            Else
                ' Non-matching Read case: the classifier picks GeometryCache08 into JsonString08
                ' on a match, else GeometryCache09 into JsonString09.
                If If(CurveClassifier.Classify(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
                    If GeometryCache08.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                        JsonString08.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache08.GetValue(LastSettingsSource.Get(Me)), so))
                    End If
                Else
                    If GeometryCache09.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                        JsonString09.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache09.GetValue(LastSettingsSource.Get(Me)), so))
                    End If
                End If
            End If
        End If
        ' From here until the next classifier test, the geometry slots on LastSettingsSource do
        ' not depend on any flag. Each one pairs a single source with a single JsonString slot.
        If GeometryCache10.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString10.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache10.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' The source here is a converter call rather than a stored holder. Convert runs twice,
        ' once for the Nothing test and once for the value that is serialized, so any cost or side
        ' effect it has happens twice per call. Its result goes to JsonString11.
        If BrepArrayConverter.Convert(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString11.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(BrepArrayConverter.Convert(LastSettingsSource.Get(Me)), so))
        End If
        ' Two-way choice on the classifier alone: on a match with IntTable.GetInt(0),
        ' GeometryCache11 feeds JsonString12; otherwise GeometryCache12 feeds JsonString13. Cache
        ' and slot numbers are offset by one from here on, so the pairing cannot be read from the
        ' suffixes.
        If If(CurveClassifier.Classify(LastSettingsSource.Get(Me)), 1, 0) = IntTable.GetInt(0) Then
            If GeometryCache11.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString12.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache11.GetValue(LastSettingsSource.Get(Me)), so))
            End If
        Else
            ' Only one of JsonString12 and JsonString13 can change per call; the other keeps its
            ' earlier text.
            If GeometryCache12.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString13.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache12.GetValue(LastSettingsSource.Get(Me)), so))
            End If
        End If
        ' Unlike the geometry slots, the nine settings are written on every call with no Nothing
        ' check, each as the JSON form of its current value, which the reader parses back.
        SettingString1.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue1.GetValue(LastSettingsSource.Get(Me))))
        ' Json.NET writes a Nothing value as the JSON literal null. So unlike a geometry slot,
        ' each of these strings is overwritten even when its value is empty. SettingValue1 to
        ' SettingValue9 pair in order with SettingString1 to SettingString9.
        SettingString2.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue2.GetValue(LastSettingsSource.Get(Me))))
        SettingString3.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue3.GetValue(LastSettingsSource.Get(Me))))
        SettingString4.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue4.GetValue(LastSettingsSource.Get(Me))))
        SettingString5.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue5.GetValue(LastSettingsSource.Get(Me))))
        SettingString6.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue6.GetValue(LastSettingsSource.Get(Me))))
        SettingString7.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue7.GetValue(LastSettingsSource.Get(Me))))
        SettingString8.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue8.GetValue(LastSettingsSource.Get(Me))))
        SettingString9.SetValue(LastSettingsSource.Get(Me), JsonConvert.SerializeObject(SettingValue9.GetValue(LastSettingsSource.Get(Me))))
        ' CurveCollector.Collect is a call, not a holder, so it runs twice here like the other
        ' converters and lookups. A non-Nothing result goes to JsonString14.
        If CurveCollector.Collect(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString14.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(CurveCollector.Collect(LastSettingsSource.Get(Me)), so))
        End If
        ' Same two-call pattern for CurveSourceFinder.Find, whose result is written to
        ' JsonString15.
        If CurveSourceFinder.Find(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString15.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(CurveSourceFinder.Find(LastSettingsSource.Get(Me)), so))
        End If
        ' From here on, holder numbers and slot numbers follow different sequences; for example,
        ' ShellHolder043 feeds JsonString16. The pairing has to be taken from each statement.
        If ShellHolder043.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString16.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder043.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' GeometryCache13 to GeometryCache16 fill JsonString17 to JsonString20 in step, each under
        ' its own Nothing test.
        If GeometryCache13.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString17.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache13.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache14.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString18.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache14.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache15.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString19.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache15.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache16.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString20.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache16.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' CurveOwnerLookup.Lookup is evaluated twice like the other lookups, and its result goes
        ' to JsonString21.
        If CurveOwnerLookup.Lookup(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString21.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(CurveOwnerLookup.Lookup(LastSettingsSource.Get(Me)), so))
        End If
        ' ShellHolder031 to ShellHolder034 feed JsonString22 to JsonString25 in order. Each is
        ' tested on its own, so an empty holder leaves only its own slot untouched.
        If ShellHolder031.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString22.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder031.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder032.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString23.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder032.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder033.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString24.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder033.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder034.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString25.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder034.GetValue(LastSettingsSource.Get(Me)), so))
        End If

        ' GeometryCache17 to GeometryCache20 fill JsonString26 to JsonString29 one to one.
        If GeometryCache17.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString26.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache17.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache18.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString27.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache18.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache19.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString28.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache19.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache20.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString29.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache20.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' ShellHolder044 is written to JsonString30, ahead of the lower-numbered ShellHolder028 to
        ' ShellHolder030 group that follows.
        If ShellHolder044.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString30.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder044.GetValue(LastSettingsSource.Get(Me)), so))
        End If

        ' ShellHolder028, 029 and 030 fill JsonString31, 32 and 33 in that order.
        If ShellHolder028.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString31.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder028.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder029.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString32.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder029.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder030.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString33.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder030.GetValue(LastSettingsSource.Get(Me)), so))
        End If

        ' GeometryCache21 and GeometryCache22 go to JsonString34 and JsonString35.
        If GeometryCache21.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString34.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache21.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache22.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString35.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache22.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' ShellHolder025 to ShellHolder027 fill JsonString36 to JsonString38.
        If ShellHolder025.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString36.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder025.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder026.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString37.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder026.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder027.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString38.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder027.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' ShellHolder038 to ShellHolder040 fill JsonString39 to JsonString41.
        If ShellHolder038.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString39.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder038.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder039.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString40.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder039.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder040.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString41.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder040.GetValue(LastSettingsSource.Get(Me)), so))
        End If

        ' GeometryCache23 goes to JsonString42, followed by ShellHolder035 to ShellHolder037 into
        ' JsonString43 to JsonString45.
        If GeometryCache23.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString42.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache23.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder035.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString43.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder035.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder036.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString44.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder036.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder037.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString45.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder037.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' GeometryCache24 and GeometryCache25 go to JsonString46 and JsonString47.
        If GeometryCache24.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString46.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache24.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache25.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString47.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache25.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' ShellHolder042 comes before ShellHolder041 here, so JsonString48 holds the
        ' higher-numbered holder and JsonString49 the lower.
        If ShellHolder042.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString48.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder042.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If ShellHolder041.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString49.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder041.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' GeometryCache26 and GeometryCache27 fill JsonString50 and JsonString51.
        If GeometryCache26.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString50.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache26.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        If GeometryCache27.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString51.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache27.GetValue(LastSettingsSource.Get(Me)), so))
        End If

        ' ShellHolder045 goes to JsonString52, the last slot written from LastSettingsSource
        ' without any gate.
        If ShellHolder045.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
            JsonString52.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder045.GetValue(LastSettingsSource.Get(Me)), so))
        End If
        ' Unlike the earlier tests, Classify's result is used directly as a Boolean instead of
        ' being turned into 1 or 0 and compared with IntTable.GetInt(0). When it is True, seven
        ' sources fill JsonString53 to JsonString59: GeometryCache28, ShellHolder046 to
        ' ShellHolder049, GeometryCache29 and GeometryCache30. When it is False, none of those
        ' slots change.
        If CurveClassifier.Classify(LastSettingsSource.Get(Me)) Then
            If GeometryCache28.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString53.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache28.GetValue(LastSettingsSource.Get(Me)), so))
            End If
            If ShellHolder046.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString54.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder046.GetValue(LastSettingsSource.Get(Me)), so))
            End If

            ' ShellHolder047 to ShellHolder049 fill JsonString55 to JsonString57, still inside the
            ' classifier gate.
            If ShellHolder047.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString55.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder047.GetValue(LastSettingsSource.Get(Me)), so))
            End If
            If ShellHolder048.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString56.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder048.GetValue(LastSettingsSource.Get(Me)), so))
            End If
            If ShellHolder049.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString57.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder049.GetValue(LastSettingsSource.Get(Me)), so))
            End If

            ' GeometryCache29 and GeometryCache30 close the classifier-gated group with
            ' JsonString58 and JsonString59.
            If GeometryCache29.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString58.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache29.GetValue(LastSettingsSource.Get(Me)), so))
            End If
            If GeometryCache30.GetValue(LastSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString59.SetValue(LastSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache30.GetValue(LastSettingsSource.Get(Me)), so))
            End If
        End If
        ' Second section, gated by BrepExistenceCheck.Exists on BottomSettingsSource. Its sources
        ' and targets are all reached through BottomSettingsSource rather than LastSettingsSource.
        ' When the check fails, JsonString60 to JsonString80 stay as they were.
        If BrepExistenceCheck.Exists(BottomSettingsSource.Get(Me)) Then
            ' GeometryCache31 and GeometryCache32 start the bottom section with JsonString60 and
            ' JsonString61.
            If GeometryCache31.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString60.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache31.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache32.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString61.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache32.GetValue(BottomSettingsSource.Get(Me)), so))
            End If

            ' GeometryCache33 and GeometryCache34 fill JsonString62 and JsonString63.
            If GeometryCache33.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString62.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache33.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache34.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString63.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache34.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            ' This gate reads LastSettingsSource, while the cache and slot inside it use
            ' BottomSettingsSource. So whether GeometryCache35 reaches JsonString64 depends on a
            ' flag held by the other settings object.
            If SubDEnabledCheck.IsEnabled(LastSettingsSource.Get(Me)) Then
                If GeometryCache35.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString64.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache35.GetValue(BottomSettingsSource.Get(Me)), so))
                End If
            End If
            ' GeometryCache36 to GeometryCache41 fill JsonString65 to JsonString70 one to one.
            If GeometryCache36.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString65.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache36.GetValue(BottomSettingsSource.Get(Me)), so))
            End If

            If GeometryCache37.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString66.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache37.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache38.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString67.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache38.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache39.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString68.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache39.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache40.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString69.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache40.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache41.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString70.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache41.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache31.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString60.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache31.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If SubDEnabledCheck.IsEnabled(LastSettingsSource.Get(Me)) Then
                If GeometryCache35.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString64.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache35.GetValue(BottomSettingsSource.Get(Me)), so))
                End If
            End If

            ' GeometryCache42 to GeometryCache51 fill JsonString71 to JsonString80 in order, each
            ' under its own Nothing test.
            If GeometryCache42.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString71.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache42.GetValue(BottomSettingsSource.Get(Me)), so))
            End If

            If GeometryCache43.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString72.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache43.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache44.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString73.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache44.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache45.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString74.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache45.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache46.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString75.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache46.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache47.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString76.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache47.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache48.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString77.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache48.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache49.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString78.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache49.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            If GeometryCache50.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString79.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache50.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
            ' GeometryCache51 into JsonString80 is the last write of the bottom section.
            If GeometryCache51.GetValue(BottomSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString80.SetValue(BottomSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache51.GetValue(BottomSettingsSource.Get(Me)), so))
            End If
        End If

        ' Third section, gated by ModeCheck.IsActive on InsertSettingsSource. Its sources and
        ' targets all go through InsertSettingsSource, and JsonString81 to JsonString94 stay
        ' unchanged when the check fails.
        If ModeCheck.IsActive(InsertSettingsSource.Get(Me)) Then
            ' BrepConverter.Convert is called twice like the other converters, and a non-Nothing
            ' result becomes JsonString81.
            If BrepConverter.Convert(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString81.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(BrepConverter.Convert(InsertSettingsSource.Get(Me)), so))
            End If
            ' GeometryCache52 goes to JsonString82.
            If GeometryCache52.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString82.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache52.GetValue(InsertSettingsSource.Get(Me)), so))
            End If

            ' As in the bottom section, this gate reads LastSettingsSource. So writing
            ' GeometryCache53 into JsonString83 depends on the other settings object's SubD flag.
            If SubDEnabledCheck.IsEnabled(LastSettingsSource.Get(Me)) Then
                If GeometryCache53.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString83.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache53.GetValue(InsertSettingsSource.Get(Me)), so))
                End If
            End If
            ' GeometryCache54 goes to JsonString84, and ShellHolder050 after it to JsonString85,
            ' the only shell holder in this section.
            If GeometryCache54.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString84.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache54.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If ShellHolder050.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString85.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(ShellHolder050.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            ' GeometryCache55 to GeometryCache63 fill JsonString86 to JsonString94 in order.
            If GeometryCache55.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString86.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache55.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache56.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString87.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache56.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache57.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString88.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache57.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache58.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString89.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache58.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache59.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString90.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache59.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache60.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString91.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache60.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache61.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString92.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache61.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            If GeometryCache62.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString93.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache62.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
            ' GeometryCache63 into JsonString94 is the last write of the insert section.
            If GeometryCache63.GetValue(InsertSettingsSource.Get(Me)) IsNot Nothing Then
                JsonString94.SetValue(InsertSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache63.GetValue(InsertSettingsSource.Get(Me)), so))
            End If
        End If

        ' Last section, gated by FlagCheck.Check on DocumentSettingsSource. The tests read
        ' DocumentSettingsSource, while every source and target inside goes through
        ' FootSettingsSource, geometry and points alike.
        If FlagCheck.Check(DocumentSettingsSource.Get(Me)) Then
            ' DocumentSettingsReader.Read is compared with three StringTable entries through
            ' SingletonHolder574.Compare, and each result is tested against IntTable.GetInt(0).
            ' The two caches below are written when any of the three tests holds. VB's Or does not
            ' short-circuit, so all three reads and comparisons run every time, even after one has
            ' matched.
            If SingletonHolder574.Compare(DocumentSettingsReader.Read(DocumentSettingsSource.Get(Me)), StringTable.GetString(12912), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Or SingletonHolder574.Compare(DocumentSettingsReader.Read(DocumentSettingsSource.Get(Me)), StringTable.GetString(12881), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Or SingletonHolder574.Compare(DocumentSettingsReader.Read(DocumentSettingsSource.Get(Me)), StringTable.GetString(12731), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                ' GeometryCache64 and GeometryCache65 go to JsonString95 and JsonString96 under
                ' the same Nothing rule as the earlier slots.
                If GeometryCache64.GetValue(FootSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString95.SetValue(FootSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache64.GetValue(FootSettingsSource.Get(Me)), so))
                End If
                If GeometryCache65.GetValue(FootSettingsSource.Get(Me)) IsNot Nothing Then
                    JsonString96.SetValue(FootSettingsSource.Get(Me), GeometryJsonSerializer.Serialize(GeometryCache65.GetValue(FootSettingsSource.Get(Me)), so))
                End If
            End If

            ' The point writes run inside a Try whose Catch does nothing. An exception from any
            ' comparison, read or write stops the remaining points for this call. Points already
            ' written keep their new text, and the method still returns normally.
            Try
                Dim m As JsonSerializerSettings = JsonSettingsFactory.Create()

                ' Points use a different test and writer from geometry. PointComparer.Differs
                ' compares the stored point with Nothing, and only when it reports a difference is
                ' the point turned into text by Point3dJsonWriter.Write and stored in its
                ' PointJson slot.
                If PointComparer.Differs(StoredPoint01.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson01.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint01.GetValue(FootSettingsSource.Get(Me))))
                End If
                ' StoredPoint01 to StoredPoint53 map one to one onto PointJson01 to PointJson53,
                ' in that order. Because of the Try, this order also decides which points are
                ' already stored if an exception cuts the run short.
                If PointComparer.Differs(StoredPoint02.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson02.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint02.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint03.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson03.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint03.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint04.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson04.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint04.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint05.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson05.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint05.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint06.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson06.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint06.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint07.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson07.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint07.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint08.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson08.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint08.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint09.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson09.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint09.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint10.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson10.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint10.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint11.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson11.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint11.GetValue(FootSettingsSource.Get(Me))))
                End If
                ' A point for which Differs reports no difference leaves its PointJson slot with
                ' the text from an earlier call.
                If PointComparer.Differs(StoredPoint12.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson12.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint12.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint13.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson13.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint13.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint14.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson14.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint14.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint15.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson15.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint15.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint16.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson16.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint16.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint17.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson17.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint17.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint18.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson18.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint18.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint19.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson19.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint19.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint20.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson20.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint20.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint21.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson21.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint21.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint22.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson22.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint22.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint23.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson23.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint23.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint24.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson24.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint24.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint25.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    ' Each point is read twice, once for the Differs test and once for the writer,
                    ' through a fresh FootSettingsSource.Get call each time.
                    PointJson25.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint25.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint26.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson26.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint26.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint27.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson27.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint27.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint28.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson28.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint28.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint29.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson29.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint29.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint30.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson30.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint30.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint31.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson31.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint31.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint32.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson32.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint32.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint33.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson33.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint33.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint34.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson34.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint34.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint35.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson35.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint35.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint36.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson36.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint36.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint37.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson37.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint37.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint38.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson38.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint38.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint39.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson39.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint39.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint40.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson40.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint40.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint41.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson41.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint41.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint42.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson42.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint42.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint43.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson43.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint43.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint44.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson44.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint44.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint45.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson45.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint45.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint46.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson46.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint46.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint47.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson47.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint47.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint48.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson48.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint48.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint49.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson49.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint49.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint50.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson50.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint50.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint51.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson51.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint51.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint52.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    PointJson52.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint52.GetValue(FootSettingsSource.Get(Me))))
                End If
                If PointComparer.Differs(StoredPoint53.GetValue(FootSettingsSource.Get(Me)), Nothing) Then
                    ' StoredPoint53 is the last point. After it, control leaves the Try, then the
                    ' FlagCheck block, then the method.
                    PointJson53.SetValue(FootSettingsSource.Get(Me), Point3dJsonWriter.Write(StoredPoint53.GetValue(FootSettingsSource.Get(Me))))
                End If

            Catch ex As Exception
            End Try

        End If

    End Sub
End Class
End Namespace
