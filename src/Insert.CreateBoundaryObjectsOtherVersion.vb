' Adds geometry and text from the class's getters to the Rhino document, and passes each new
' object id to the matching setter. CreateBoundaryObjects and CreateCurveObjects run the same
' steps in the same order: function curves, a mesh, sketch and original curves, model-name text,
' FT curves, slogan text, then FittingType. CreateCurveObjects takes its mesh from a different
' lookup and adds model text and sole-thickness text. It also nests the slogan under the FT-curve
' condition and runs FittingType only when Metatarso has a positive length.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.FileIO
Imports Rhino.Input

Partial Public Class Insert
    ''' <summary>
    ''' The tho flag is only forwarded, to get_ReadStringModelName and FittingType.
    ''' </summary>
    Friend Sub CreateBoundaryObjects(ByVal doc As Rhino.RhinoDoc, ByVal tho As Boolean)

        If Get_geo_Funzione() IsNot Nothing Then

            ' When the collection has items, each curve is added and set_geo_Funzione is called
            ' once per curve with that curve's id.
            If Get_geo_Funzione().Count > 0 Then
                For Each crv As Rhino.Geometry.NurbsCurve In Get_geo_Funzione()
                    'inserisco il disegno della funzione
                    set_geo_Funzione(doc.Objects.AddCurve(crv, Atrib.NoCol1))

                Next
            Else
                set_geo_Funzione(doc.Objects.AddCurve(get_geo_Funzione(), Atrib.NoCol1))
            End If
        End If

        ' The mesh is added only when the lookup finds one, and its id goes to set_Lastloadeditem.
        If Dpt.get_gs_LastLoadedItem_by_SolnetiaNaming(doc) IsNot Nothing Then
            set_Lastloadeditem(doc.Objects.AddMesh(Dpt.get_gs_LastLoadedItem_by_SolnetiaNaming(doc), Atrib.NOLAY1))
        End If
        ' The sketch curve is added on a shoe layer, for Yima, or when ReadString accepts the
        ' current layer. The original curve below uses the same test without the shoe-layer case.
        If ThisLayerIsShoe() OrElse ThisIsYima() OrElse ReadString(Layers.CurrentLayer) Then
            set_geo_SketchXForm(doc.Objects.AddCurve(get_geo_SketchXForm(), Atrib.NOLAY1))
        End If

        If ThisIsYima() OrElse ReadString(Layers.CurrentLayer) Then
            set_geo_originalCurve(doc.Objects.AddCurve(get_geo_originalCurve(), Atrib.NOLAY1))

        End If
        ' The model-name text is skipped only when the current layer's platform is 2 or 0. For
        ' example, platform 1 adds it.
        If ((GetPlatformFromLayer(Layers.CurrentLayer) = 2 OrElse GetPlatformFromLayer(Layers.CurrentLayer) = 0) = False) Then
            set_ReadStringModelName(doc.Objects.AddText(get_ReadStringModelName(doc, tho), Atri.Cyan))
        End If
        ' FT curves are added when the layer is not a shoe layer or the morph ID is 4. A null
        ' primary list falls back to the alternate list, but only if a layer named "sh.engravings"
        ' exists. Only Item1 of each entry is drawn.
        If ThisLayerIsShoe() = False OrElse ThisMorphID() = 4 Then
            If Utils.get_FTCurveAndFTlayer Is Nothing Then
                If doc.Layers.FindName("sh.engravings") IsNot Nothing Then
                    If Utils.get_FTCurveAndFOOTLayerForFIFTH_or_SPECI_model IsNot Nothing Then
                        ' An exception stops the fallback loop without propagating, so curves
                        ' added before it stay in the document.
                        Try
                            For Each nurb In Utils.get_FTCurveAndFOOTLayerForFIFTH_or_SPECI_model
                                Dim FTAlbl As NurbsCurve = nurb.Item1
                                set_FTCurve(doc.Objects.AddCurve(FTAlbl, Atri.Cyan))
                            Next
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Else
                For Each nurb In Utils.get_FTCurveAndFTlayer
                    Dim FTAlbl As NurbsCurve = nurb.Item1
                    set_FTCurve(doc.Objects.AddCurve(FTAlbl, Atri.Cyan))

                Next
            End If
        End If

        ' After the slogan is added, the stored text is cleared so a later call does not insert it
        ' again.
        If Not String.IsNullOrEmpty(Utils.get_sh_siglasFT) Then
            set_sh_FootSloganObjectId(doc.Objects.AddText(Utils.get_sh_siglasFT, TextEntity.Create(Utils.get_sh_siglasFT, doc.Layers.FindName(Layers.CurrentLayer), Nothing, False, 2, 0), Atrib.ColR))
            Utils.set_sh_siglasFT("")
        End If
        ' Here FittingType always runs last.
        FittingType(doc, tho)

    End Sub
    Friend Sub CreateCurveObjects(ByVal doc As Rhino.RhinoDoc, ByVal tho As Boolean)
        If Get_geo_Funzione() IsNot Nothing Then
            If Get_geo_Funzione().Count > 0 Then
                For Each crv As Rhino.Geometry.NurbsCurve In Get_geo_Funzione()
                    'inserisco il disegno della funzione
                    set_geo_Funzione(doc.Objects.AddCurve(crv, Atrib.NoCol1))
                Next
            Else
                set_geo_Funzione(doc.Objects.AddCurve(get_geo_Funzione(), Atrib.NoCol1))
            End If
        End If
        If Dpt.get_ZonaPiede_by_SolnetiaNaming(doc) IsNot Nothing Then
            ' Unlike CreateBoundaryObjects, the mesh comes from the ZonaPiede lookup.
            set_Lastloadeditem(doc.Objects.AddMesh(Dpt.get_ZonaPiede_by_SolnetiaNaming(doc), Atrib.NOLAY1))
        End If
        If ThisLayerIsShoe() OrElse ThisIsYima() OrElse ReadString(Layers.CurrentLayer) Then
            set_geo_SketchXForm(doc.Objects.AddCurve(get_geo_SketchXForm(), Atrib.NOLAY1))
        End If

        If ThisIsYima() OrElse ReadString(Layers.CurrentLayer) Then
            set_geo_originalCurve(doc.Objects.AddCurve(get_geo_originalCurve(), Atrib.NOLAY1))
        End If
        ' Model text is added only when the lookup returns a value, and it is placed with the same
        ' text settings as the slogan.
        If Dpt.get_Model_by_SolnetiaNaming(doc) IsNot Nothing Then
            set_Model(doc.Objects.AddText(Dpt.get_Model_by_SolnetiaNaming(doc), TextEntity.Create(Dpt.get_Model_by_SolnetiaNaming(doc), doc.Layers.FindName(Layers.CurrentLayer), Nothing, False, 2, 0), Atri.Cyan))
        End If

        If (GetPlatformFromLayer(Layers.CurrentLayer) = 2 OrElse GetPlatformFromLayer(Layers.CurrentLayer) = 0) = False Then
            ' Besides the platform test, the name text also needs Get_false_UpdateVariant to
            ' return False.
            If Get_false_UpdateVariant(doc, tho) = False Then
                set_ReadStringModelName(doc.Objects.AddText(get_ReadStringModelName(doc, tho), Atri.Cyan))
            End If
        End If
        If ThisLayerIsShoe() = False OrElse ThisMorphID() = 4 Then
            If Utils.get_FTCurveAndFTlayer Is Nothing Then
                If doc.Layers.FindName("sh.engravings") IsNot Nothing Then
                    If Utils.get_FTCurveAndFOOTLayerForFIFTH_or_SPECI_model IsNot Nothing Then
                        Try
                            For Each nurb In Utils.get_FTCurveAndFOOTLayerForFIFTH_or_SPECI_model
                                Dim FTAlbl As NurbsCurve = nurb.Item1
                                set_FTCurve(doc.Objects.AddCurve(FTAlbl, Atri.Cyan))
                            Next
                        Catch ex As Exception

                        End Try
                    End If
                End If
            Else

                For Each nurb In Utils.get_FTCurveAndFTlayer
                    Dim FTAlbl As NurbsCurve = nurb.Item1
                    set_FTCurve(doc.Objects.AddCurve(FTAlbl, Atri.Cyan))
                Next
            End If
            ' Because this sits inside the FT-curve condition, a shoe layer with a morph ID other
            ' than 4 leaves the slogan stored and uncleared.
            If Not String.IsNullOrEmpty(Utils.get_sh_siglasFT) Then
                set_sh_FootSloganObjectId(doc.Objects.AddText(Utils.get_sh_siglasFT, TextEntity.Create(Utils.get_sh_siglasFT, doc.Layers.FindName(Layers.CurrentLayer), Nothing, False, 2, 0), Atrib.ColR))
                Utils.set_sh_siglasFT("")
            End If
        End If
        ' FittingType is skipped when Metatarso's length is zero or less.
        If Metatarso.GetLength > 0 Then
            FittingType(doc, tho)
        End If
        ' Sole-thickness text is added unless ThisIsBackUp is true.
        If ThisIsBackUp() = False Then
            set_SoleThickness(doc.Objects.AddText(get_SoleThickness(doc, tho), TextEntity.Create(get_SoleThickness(doc, tho), doc.Layers.FindName(Layers.CurrentLayer), Nothing, False, 2, 0), Atrib.ColR))
        End If
    End Sub
End Class
