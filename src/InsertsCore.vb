' Creates dimension annotations in a Rhino document for this Insert, in three passes. Each pass
' covers its own numbered inputs and stored results. Each pass reads the current document settings
' three times and uses FlagEvaluator.IsMatch on each to decide whether to make a group of linear
' dimensions, a second linear group and a pair of angular dimensions. For every dimension, a
' per-instance input goes through DimensionFactory2, the result is stored on the instance, and
' then it is read back to derive and store an id.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Insert
    ''' <summary>
    ''' First pass, numbered setters 01 to 09: three linear dimensions under the first flag, four
    ''' linear under the second and two angular under the third. Each group has its own Try, so a
    ''' failure in one group does not stop later groups from running.
    ''' </summary>
    Friend Function AddDimensionsFirstPass(ByVal doc As RhinoDoc) As Object
        Dim settings As DocumentSettings
        Dim showLinear As Boolean
        settings = SingletonHolder476.GetSettings(SingletonHolder455.Instance())
        ' FlagEvaluator.IsMatch tests one settings entry against two booleans taken from
        ' DataTables entries. Every flag check in this file passes the same two booleans, so only
        ' the settings entry differs between groups.
        showLinear = FlagEvaluator.IsMatch(SingletonSlot055.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showLinear Then
            Try
                ' TryCast gives Nothing rather than throwing when the created object is not a
                ' LinearDimension. The input number runs 86 above the setter number, so setter 01
                ' takes SingletonSlot087 and setter 09 takes SingletonSlot095.
                DimensionSetter01.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot087.Fetch(Me))), LinearDimension))
                ' The id step reads the dimension back through the matching getter, so it must
                ' come after its setter; swapping them would resolve whatever was stored before.
                ' If a step throws, the later steps in the block are skipped, but values already
                ' assigned keep their new contents.
                DimensionIdSetter01.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter01.Fetch(Me))))
                DimensionSetter02.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot088.Fetch(Me))), LinearDimension))
                DimensionIdSetter02.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter02.Fetch(Me))))
                DimensionSetter03.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot089.Fetch(Me))), LinearDimension))
                DimensionIdSetter03.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter03.Fetch(Me))))
            Catch ex As Exception
            End Try
        End If
        ' The second linear group is gated by a different settings entry, read again at this
        ' point, and it runs whether or not the first group ran.
        If FlagEvaluator.IsMatch(SingletonSlot062.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                ' Same create, store, read-back and convert sequence as the first group, for
                ' setters 04 to 07.
                DimensionSetter04.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot090.Fetch(Me))), LinearDimension))
                DimensionIdSetter04.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter04.Fetch(Me))))
                DimensionSetter05.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot091.Fetch(Me))), LinearDimension))
                DimensionIdSetter05.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter05.Fetch(Me))))
                DimensionSetter06.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot092.Fetch(Me))), LinearDimension))
                DimensionIdSetter06.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter06.Fetch(Me))))
                DimensionSetter07.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot093.Fetch(Me))), LinearDimension))
                DimensionIdSetter07.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter07.Fetch(Me))))
            Catch ex As Exception
            End Try
        End If
        Dim showAngular As Boolean
        ' The angular group uses a third settings entry and follows the linear pattern, except for
        ' the cast target and the id conversion.
        showAngular = FlagEvaluator.IsMatch(SingletonSlot067.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showAngular Then
            Try
                ' The created object is cast to AngularDimension here, so a linear result would
                ' leave dimension 08 as Nothing.
                DimensionSetter08.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot094.Fetch(Me))), AngularDimension))
                ' Unlike the linear ids, the angular id goes through SingletonSlot069 with a
                ' second argument, which is whatever AngularReference08 holds on this instance at
                ' this moment.
                DimensionIdSetter08.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter08.Fetch(Me)), AngularReference08.Fetch(Me)))
                DimensionSetter09.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot095.Fetch(Me))), AngularDimension))
                DimensionIdSetter09.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter09.Fetch(Me)), AngularReference09.Fetch(Me)))
            Catch ex As Exception
            End Try
        End If
        ' The dimensions are delivered only through the instance setters; the return value here is
        ' always Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Second pass, setters 10 to 21: four linear under the first flag, four plus an optional two
    ''' under the second, and two angular under the third. That makes ten dimensions, or twelve with
    ''' the extra pair, when every group runs without failure.
    ''' </summary>
    Friend Function AddDimensionsSecondPass(ByVal doc As RhinoDoc) As Object
        Dim settings As DocumentSettings
        Dim showLinear As Boolean
        Dim showExtra As Boolean
        settings = SingletonHolder476.GetSettings(SingletonHolder455.Instance())
        ' Same settings entry and booleans as the first pass, so with unchanged settings both
        ' passes agree on whether their first linear group is made.
        showLinear = FlagEvaluator.IsMatch(SingletonSlot055.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showLinear Then
            Try
                DimensionSetter10.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot096.Fetch(Me))), LinearDimension))
                DimensionIdSetter10.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter10.Fetch(Me))))
                DimensionSetter11.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot097.Fetch(Me))), LinearDimension))
                DimensionIdSetter11.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter11.Fetch(Me))))
                DimensionSetter12.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot098.Fetch(Me))), LinearDimension))
                DimensionIdSetter12.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter12.Fetch(Me))))
                DimensionSetter13.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot099.Fetch(Me))), LinearDimension))
                DimensionIdSetter13.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter13.Fetch(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Setters 18 and 19 sit inside this group's Try, so they depend on both this settings flag
        ' and the per-instance extra flag.
        If FlagEvaluator.IsMatch(SingletonSlot062.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                DimensionSetter14.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot100.Fetch(Me))), LinearDimension))
                DimensionIdSetter14.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter14.Fetch(Me))))
                DimensionSetter15.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot101.Fetch(Me))), LinearDimension))
                DimensionIdSetter15.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter15.Fetch(Me))))
                DimensionSetter16.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot102.Fetch(Me))), LinearDimension))
                DimensionIdSetter16.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter16.Fetch(Me))))
                DimensionSetter17.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot103.Fetch(Me))), LinearDimension))
                DimensionIdSetter17.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter17.Fetch(Me))))
                ' This flag comes from the instance, not the settings, and is read only after
                ' dimensions 14 to 17 have been created; an exception earlier in the block means
                ' it is never read.
                showExtra = ExtraDimensionFlag.Fetch(Me)
                If showExtra Then
                    ' Example: with the second settings flag true and the extra flag false,
                    ' dimensions 14 to 17 are made, and 18 and 19 keep whatever they held before.
                    DimensionSetter18.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot104.Fetch(Me))), LinearDimension))
                    DimensionIdSetter18.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter18.Fetch(Me))))
                    DimensionSetter19.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot105.Fetch(Me))), LinearDimension))
                    DimensionIdSetter19.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter19.Fetch(Me))))
                End If
            Catch ex As Exception
            End Try
        End If
        Dim showAngular As Boolean
        ' Angular pair for this pass, setters 20 and 21, each id combined with its own
        ' AngularReference value.
        showAngular = FlagEvaluator.IsMatch(SingletonSlot067.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showAngular Then
            Try
                DimensionSetter20.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot106.Fetch(Me))), AngularDimension))
                DimensionIdSetter20.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter20.Fetch(Me)), AngularReference20.Fetch(Me)))
                DimensionSetter21.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot107.Fetch(Me))), AngularDimension))
                DimensionIdSetter21.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter21.Fetch(Me)), AngularReference21.Fetch(Me)))
            Catch ex As Exception
            End Try
        End If
        ' Returns Nothing, as the other passes do.
        Return Nothing
    End Function

    ''' <summary>
    ''' Third pass, setters 22 to 33, with the same group layout as the second pass. Inputs keep the
    ''' 86 offset: SingletonSlot108 for setter 22 through SingletonSlot119 for setter 33.
    ''' </summary>
    Friend Function AddDimensionsThirdPass(ByVal doc As RhinoDoc) As Object
        Dim settings As DocumentSettings
        Dim showLinear As Boolean
        Dim showExtra As Boolean
        settings = SingletonHolder476.GetSettings(SingletonHolder455.Instance())
        ' First linear group of this pass, setters 22 to 25, gated by the same settings entry as
        ' the first groups of the earlier passes.
        showLinear = FlagEvaluator.IsMatch(SingletonSlot055.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showLinear Then
            Try
                DimensionSetter22.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot108.Fetch(Me))), LinearDimension))
                DimensionIdSetter22.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter22.Fetch(Me))))
                DimensionSetter23.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot109.Fetch(Me))), LinearDimension))
                DimensionIdSetter23.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter23.Fetch(Me))))
                DimensionSetter24.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot110.Fetch(Me))), LinearDimension))
                DimensionIdSetter24.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter24.Fetch(Me))))
                DimensionSetter25.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot111.Fetch(Me))), LinearDimension))
                DimensionIdSetter25.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter25.Fetch(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Dimensions 26 to 29 need only this flag, while 30 and 31 also need the extra flag read
        ' inside this Try.
        If FlagEvaluator.IsMatch(SingletonSlot062.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Try
                DimensionSetter26.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot112.Fetch(Me))), LinearDimension))
                DimensionIdSetter26.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter26.Fetch(Me))))
                DimensionSetter27.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot113.Fetch(Me))), LinearDimension))
                DimensionIdSetter27.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter27.Fetch(Me))))
                DimensionSetter28.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot114.Fetch(Me))), LinearDimension))
                DimensionIdSetter28.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter28.Fetch(Me))))
                DimensionSetter29.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot115.Fetch(Me))), LinearDimension))
                DimensionIdSetter29.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter29.Fetch(Me))))
                ' As in the second pass, the extra flag is read only once dimensions 26 to 29 have
                ' been created.
                showExtra = ExtraDimensionFlag.Fetch(Me)
                If showExtra Then
                    DimensionSetter30.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot116.Fetch(Me))), LinearDimension))
                    DimensionIdSetter30.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter30.Fetch(Me))))
                    DimensionSetter31.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot117.Fetch(Me))), LinearDimension))
                    DimensionIdSetter31.Assign(Me, SingletonSlot057.Convert(ObjectIdResolver.Resolve(DimensionGetter31.Fetch(Me))))
                End If
            Catch ex As Exception
            End Try
        End If
        Dim showAngular As Boolean
        ' Angular pair for this pass, setters 32 and 33, using AngularReference32 and
        ' AngularReference33 in the id conversion.
        showAngular = FlagEvaluator.IsMatch(SingletonSlot067.Fetch(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
        If showAngular Then
            Try
                DimensionSetter32.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot118.Fetch(Me))), AngularDimension))
                DimensionIdSetter32.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter32.Fetch(Me)), AngularReference32.Fetch(Me)))
                DimensionSetter33.Assign(Me, TryCast(DimensionCaster.Cast(DimensionFactory2.Create(DocumentAccess2.GetDocument(doc), SingletonSlot119.Fetch(Me))), AngularDimension))
                DimensionIdSetter33.Assign(Me, SingletonSlot069.Convert(ObjectIdResolver.Resolve(DimensionGetter33.Fetch(Me)), AngularReference33.Fetch(Me)))
            Catch ex As Exception
            End Try
        End If
        ' Results live only in the instance setters; the return value is Nothing.
        Return Nothing
    End Function
End Class
