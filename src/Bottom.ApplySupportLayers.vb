' Changes the visibility and lock flags of five Rhino layers, selects and deletes objects, then
' writes the flags back from values read at the start. ApplySupportLayers first reads each layer's
' visible and locked state. It then passes False to SetVisible and True to SetLocked on all five,
' with a commit per layer. Next it selects every active-document object whose layer index belongs
' to four of those layers, and deletes objects whose attribute text matches one of eleven fixed
' strings. The values read at the start then drive the writes that put the flags back, so that
' reading must happen before any write. Each layer is looked up again through the same accessor
' chain every time it is used, and the function has no return type or Return, so callers receive
' Nothing.
Partial Public Class Bottom
    ''' <summary>
    ''' Unlocks and shows five support layers, selects objects on four of them, deletes objects whose
    ''' attribute text matches a fixed list, then puts back each layer's earlier locked and shown
    ''' state.
    ''' </summary>
    Friend Function ApplySupportLayers(Doc As Rhino.RhinoDoc)
        ' Ten flags are read here: visibility for all five layers, then lock state for all five.
        ' They must be read before the writes below, which overwrite both flags on every layer.
        Dim noiGotLotBuVisible As Boolean = LayerVisibilityReader.IsVisible(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim copTenVisible As Boolean = LayerVisibilityReader.IsVisible(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim gotLotTuNgayVisible As Boolean = LayerVisibilityReader.IsVisible(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim gotLienLotVisible As Boolean = LayerVisibilityReader.IsVisible(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim songSongVisible As Boolean = LayerVisibilityReader.IsVisible(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        ' These five lock values later decide which value each layer's final SetLocked call
        ' receives.
        Dim noiGotLotBuLocked As Boolean = InstanceHolder080.IsLocked(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim copTenLocked As Boolean = InstanceHolder080.IsLocked(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim gotLotTuNgayLocked As Boolean = InstanceHolder080.IsLocked(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim gotLienLotLocked As Boolean = InstanceHolder080.IsLocked(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Dim songSongLocked As Boolean = InstanceHolder080.IsLocked(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))

        ' All five layers end up unlocked and shown here, including NoiGotLotBu, even though it is
        ' not part of the selection or deletion below.
        FlagSetter.SetVisible(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
        ' Each layer gets SetVisible(False) and SetLocked(True), followed by its own
        ' CommitChanges, so both flag edits on a layer are committed before the next layer is
        ' touched.
        ObjectFlagWriter.SetLocked(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
        ObjectSetter.CommitChanges(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        FlagSetter.SetVisible(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
        ObjectFlagWriter.SetLocked(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
        ObjectSetter.CommitChanges(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        FlagSetter.SetVisible(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
        ObjectFlagWriter.SetLocked(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
        ObjectSetter.CommitChanges(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        FlagSetter.SetVisible(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
        ObjectFlagWriter.SetLocked(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
        ObjectSetter.CommitChanges(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        FlagSetter.SetVisible(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
        ObjectFlagWriter.SetLocked(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
        ObjectSetter.CommitChanges(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))

        ' Objects are listed from the active document, while selection and deletion go through
        ' Doc's object table, so both steps act on the same objects only when Doc is the active
        ' document.
        For Each obj As Rhino.DocObjects.RhinoObject In DocumentAccess2.GetObjects(ActiveDocumentSource.GetActiveDocument())
            ' Only four layer indices are tested here, not NoiGotLotBu's. Or does not
            ' short-circuit, so all four lookups run for every object even after an earlier
            ' comparison has matched. For example, an object on the CopTen layer matches the
            ' second comparison and is selected.
            If AttributeLayerIndex.GetValue(ObjectAccessor.GetAttributes(obj)) = LayerIndexReader.GetIndex(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance()))) Or AttributeLayerIndex.GetValue(ObjectAccessor.GetAttributes(obj)) = LayerIndexReader.GetIndex(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance()))) Or AttributeLayerIndex.GetValue(ObjectAccessor.GetAttributes(obj)) = LayerIndexReader.GetIndex(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance()))) Or AttributeLayerIndex.GetValue(ObjectAccessor.GetAttributes(obj)) = LayerIndexReader.GetIndex(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance()))) Then
                ' True is passed for every match; objects that do not match get no call, so their
                ' selection state is left as it was.
                ObjectSelector.SelectObject(DocumentAccess2.GetObjects(Doc), obj, True)
            End If
        Next

        ' These strings are compared with each object's MessageText from its attributes, not with
        ' layer names.
        Dim AppliedEDStLayers() As String = {"ED1", "ED2", "ED3", "ED4", "VT", "DGO", "BAN_DO", "TEN", "STT_SO", "SO_MAU", "GHI_CHU_SO_MAU"}
        ' This pass does not look at selection, so objects on any layer, selected or not, are
        ' tested against the list.
        For Each obj As Rhino.DocObjects.RhinoObject In DocumentAccess2.GetObjects(ActiveDocumentSource.GetActiveDocument())
            For Each layerName As String In AppliedEDStLayers
                ' A result of 0 from CompareText counts as a match, and the False argument is the
                ' same on every call. The inner loop keeps going after a deletion, so the same
                ' object is still compared with the remaining entries.
                If SingletonHolder574.CompareText(MessageText.GetText(ObjectAccessor.GetAttributes(obj)), layerName, False) = 0 Then
                    ObjectDeleter.DeleteObject(DocumentAccess2.GetObjects(Doc), obj)
                End If
            Next
        Next

        ' Every layer is unlocked at this point, so the lock only needs setting back for layers
        ' that were locked at the start. Layers that were unlocked stay so without another write.
        If noiGotLotBuVisible Then
            ' A write happens only for layers whose visibility read at the start was True. A layer
            ' read as False gets no write here and keeps the False set earlier. For example, a
            ' layer visible at the start gets SetVisible(True) and a commit.
            FlagSetter.SetVisible(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If copTenVisible Then
            FlagSetter.SetVisible(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If gotLotTuNgayVisible Then
            FlagSetter.SetVisible(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If gotLienLotVisible Then
            FlagSetter.SetVisible(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If songSongVisible Then
            FlagSetter.SetVisible(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If

        ' Every layer is shown at this point, yet both branches write the flag. The False branch
        ' is the one that hides a layer that was hidden at the start; removing it would leave
        ' that layer shown.
        If noiGotLotBuLocked Then
            ' Both branches pass SetLocked the lock value read at the start, so each layer ends
            ' with its starting lock flag. Worked case: a layer that was hidden and unlocked at
            ' the start leaves the earlier block with visible False and locked True. The
            ' visibility block skips it, and the Else branch here writes False, giving back hidden
            ' and unlocked.
            ObjectFlagWriter.SetLocked(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.SetLocked(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
            ObjectSetter.CommitChanges(NoiGotLotBuLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        ' Same pattern keyed on copTenLocked: True is written again as it stands, and False undoes
        ' the lock set before the object passes.
        If copTenLocked Then
            ObjectFlagWriter.SetLocked(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.SetLocked(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
            ObjectSetter.CommitChanges(CopTenLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If gotLotTuNgayLocked Then
            ObjectFlagWriter.SetLocked(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.SetLocked(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
            ObjectSetter.CommitChanges(GotLotTuNgayLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        ' The If form is equivalent to passing gotLienLotLocked straight to SetLocked followed by
        ' one commit.
        If gotLienLotLocked Then
            ObjectFlagWriter.SetLocked(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Else
            ObjectFlagWriter.SetLocked(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
            ObjectSetter.CommitChanges(GotLienLotLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
        If songSongLocked Then
            ObjectFlagWriter.SetLocked(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), True)
            ObjectSetter.CommitChanges(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        Else
            ' This Else writes False over the True set earlier. Without it, SongSong would stay
            ' locked even when it started unlocked.
            ObjectFlagWriter.SetLocked(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())), False)
            ObjectSetter.CommitChanges(SongSongLayerAccessor.GetLayer(SingletonHolder476.GetLayers(SingletonHolder455.GetInstance())))
        End If
    End Function
End Class
