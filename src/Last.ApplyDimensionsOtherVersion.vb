' Reads dimension objects out of a Rhino document and stores them in members of this Last
' instance, together with values derived from ids the instance already holds. Each of the three
' methods reads the document settings and checks flags through SingletonSlot055, SingletonSlot062
' and SingletonSlot067. The last two methods also check SingletonSlot072. Every flag that is True
' runs its own block: the block looks up objects in doc by held ids, casts their geometry to a
' linear, angular or radial dimension, and stores the result through the holder's SetValue, then
' stores a value built from a second resolved id. Each block catches its own exceptions, so a
' failure inside one block does not stop the blocks after it, and no method assigns a return
' value, so each returns Nothing.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Fills four linear pairs, eight linear pairs and one angular pair, each group behind its own
    ''' settings flag. Members in groups whose flag is False, or in pairs a failing block never
    ''' reached, keep whatever they held before the call.
    ''' </summary>
    Friend Function ApplyLinearDimensions2(ByVal doc As RhinoDoc) As Object
        ' Each flag test below fetches the settings again through the same two calls instead of
        ' reading this local, so every test sees the settings as they are at that moment.
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' When this flag is True, the four pairs below are refreshed in order A to D. An exception
        ' at any step ends the block, so pairs already written stay updated and the rest keep
        ' their old values.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' The lookup chain: take doc's object table, find the object whose id is held in
                ' InstanceHolder0124, and take its geometry. TryCast then gives Nothing instead of
                ' throwing when that geometry is not a LinearDimension, so LinearDimensionAdder
                ' can end up holding Nothing without the block failing.
                LinearDimensionAdder.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0124.GetValue(Me))), LinearDimension))
                ' Second half of the pair: the id held in LinearLayerResolverA is resolved through
                ' ObjectIdResolver and passed to SingletonSlot057. The result is stored in
                ' LinearLayerWriterA. It does not read the dimension just stored on the line
                ' above.
                LinearLayerWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(LinearLayerResolverA.GetValue(Me))))
                ' Same pattern for pair B. For example, if FindObject throws here, pair A has
                ' already been written, while B, C and D are left unchanged for this call.
                LinearDimensionAdderB.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0134.GetValue(Me))), LinearDimension))
                LinearLayerWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(LinearLayerResolverB.GetValue(Me))))
                LinearDimensionAdderC.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), SelfHolder482.GetValue(Me))), LinearDimension))
                LinearLayerWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(LinearLayerResolverC.GetValue(Me))))
                LinearDimensionAdderD.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), SelfHolder483.GetValue(Me))), LinearDimension))
                LinearLayerWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(LinearLayerResolverD.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Second flag, gating eight linear pairs A to H with the same lookup-then-resolve pattern.
        ' Example: with SingletonSlot055 True and SingletonSlot062 False, only the four pairs
        ' above are refreshed, and these sixteen members stay as they were.
        If SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                OutlineBuilderA.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0144.GetValue(Me))), LinearDimension))
                OutlineLayerWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverA.GetValue(Me))))
                OutlineBuilderB.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0154.GetValue(Me))), LinearDimension))
                OutlineLayerWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverB.GetValue(Me))))
                OutlineBuilderC.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0164.GetValue(Me))), LinearDimension))
                OutlineLayerWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverC.GetValue(Me))))
                OutlineBuilderD.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0174.GetValue(Me))), LinearDimension))
                OutlineLayerWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverD.GetValue(Me))))
                OutlineBuilderE.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0184.GetValue(Me))), LinearDimension))
                OutlineLayerWriterE.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverE.GetValue(Me))))
                OutlineBuilderF.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0194.GetValue(Me))), LinearDimension))
                OutlineLayerWriterF.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverF.GetValue(Me))))
                OutlineBuilderG.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0203.GetValue(Me))), LinearDimension))
                OutlineLayerWriterG.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverG.GetValue(Me))))
                OutlineBuilderH.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0212.GetValue(Me))), LinearDimension))
                OutlineLayerWriterH.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(OutlineLayerResolverH.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Third flag, gating a single pair whose geometry is cast to AngularDimension instead of
        ' LinearDimension. A linear dimension found under this id therefore yields Nothing.
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                AngleBuilderA.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0222.GetValue(Me))), AngularDimension))
                ' Unlike the linear pairs, SingletonSlot069 takes two arguments: the resolved id
                ' from AngleLayerResolverA and the value currently held in AngleStyleReaderA. That
                ' member must already hold what this call needs before the method runs.
                AngleStyleWriterA.SetValue(Me, SingletonSlot069.GetValue(ObjectIdResolver.Resolve(AngleLayerResolverA.GetValue(Me)), AngleStyleReaderA.GetValue(Me)))
            Catch ex As Exception
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same flag sequence and pattern as ApplyLinearDimensions2, over the Arrow, Curve and Text
    ''' members, with a fourth, radial group added at the end. The groups run in flag order, and
    ''' each is independent of the others' success.
    ''' </summary>
    Friend Function ApplyMixedDimensions(ByVal doc As RhinoDoc) As Object
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' Gated by the same SingletonSlot055 flag as the first linear group, so both methods'
        ' four-pair groups are enabled or disabled together.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ArrowBuilderA.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0232.GetValue(Me))), LinearDimension))
                ArrowLayerWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(ArrowLayerResolverA.GetValue(Me))))
                ArrowBuilderB.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0242.GetValue(Me))), LinearDimension))
                ArrowLayerWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(ArrowLayerResolverB.GetValue(Me))))
                ArrowBuilderC.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0252.GetValue(Me))), LinearDimension))
                ArrowLayerWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(ArrowLayerResolverC.GetValue(Me))))
                ArrowBuilderD.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0262.GetValue(Me))), LinearDimension))
                ArrowLayerWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(ArrowLayerResolverD.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Eight Curve pairs, A to H, behind SingletonSlot062. A throw at pair E, for example,
        ' leaves A to D updated and E to H unchanged.
        If SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                CurveBuilderA.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0272.GetValue(Me))), LinearDimension))
                CurveLayerWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverA.GetValue(Me))))
                CurveBuilderB.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0282.GetValue(Me))), LinearDimension))
                CurveLayerWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverB.GetValue(Me))))
                CurveBuilderC.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0292.GetValue(Me))), LinearDimension))
                CurveLayerWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverC.GetValue(Me))))
                CurveBuilderD.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0302.GetValue(Me))), LinearDimension))
                CurveLayerWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverD.GetValue(Me))))
                CurveBuilderE.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0312.GetValue(Me))), LinearDimension))
                CurveLayerWriterE.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverE.GetValue(Me))))
                CurveBuilderF.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0322.GetValue(Me))), LinearDimension))
                CurveLayerWriterF.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverF.GetValue(Me))))
                CurveBuilderG.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0332.GetValue(Me))), LinearDimension))
                CurveLayerWriterG.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverG.GetValue(Me))))
                CurveBuilderH.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0342.GetValue(Me))), LinearDimension))
                CurveLayerWriterH.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(CurveLayerResolverH.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' The geometry is cast to AngularDimension, and the style value comes from
                ' DimensionStyleReaderA through the two-argument SingletonSlot069, as in the
                ' angular group of ApplyLinearDimensions2.
                TextBuilderA.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0352.GetValue(Me))), AngularDimension))
                DimensionStyleWriterA.SetValue(Me, SingletonSlot069.GetValue(ObjectIdResolver.Resolve(TextLayerResolverA.GetValue(Me)), DimensionStyleReaderA.GetValue(Me)))
            Catch ex As Exception
            End Try
        End If
        ' Fourth flag, checked only in this method and ApplyAngularDimensions. It gates one radial
        ' pair.
        If SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' The cast targets RadialDimension, so any other dimension type found under the
                ' held id stores Nothing in SelfHolder002.
                SelfHolder002.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0362.GetValue(Me))), RadialDimension))
                ' The resolve step has its own Try, so an exception there is absorbed inside it.
                ' SelfHolder002, already written above, keeps its new value either way.
                Try
                    InstanceHolder0372.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder003.GetValue(Me))))
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If
    End Function

    ''' <summary>
    ''' Repeats the same flag-gated groups for the SelfHolder and Angular members: four linear
    ''' pairs, eight linear pairs, one angular pair and one radial pair. Each pair reads its source
    ''' id from an InstanceHolder member and its resolve id from the next-numbered SelfHolder
    ''' member.
    ''' </summary>
    Friend Function ApplyAngularDimensions(ByVal doc As RhinoDoc) As Object
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' For example, the object id held in InstanceHolder0382 feeds SelfHolder004, while
                ' SelfHolder005 supplies the id resolved for AngularLayerWriterA.
                SelfHolder004.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0382.GetValue(Me))), LinearDimension))
                AngularLayerWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder005.GetValue(Me))))
                SelfHolder006.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0392.GetValue(Me))), LinearDimension))
                AngularLayerWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder007.GetValue(Me))))
                SelfHolder008.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0402.GetValue(Me))), LinearDimension))
                AngularLayerWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder009.GetValue(Me))))
                SelfHolder010.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0412.GetValue(Me))), LinearDimension))
                AngularLayerWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder011.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        ' The eight pairs run in the written order, SelfHolder028, 030, 012, 014, 020, 022, 032,
        ' 034, and not in numeric order. That written order decides which members are already
        ' updated when an exception ends the block.
        If SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                SelfHolder028.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0422.GetValue(Me))), LinearDimension))
                AngularOutlineWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder029.GetValue(Me))))
                SelfHolder030.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0432.GetValue(Me))), LinearDimension))
                AngularOutlineWriterB.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder031.GetValue(Me))))
                SelfHolder012.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0442.GetValue(Me))), LinearDimension))
                AngularOutlineWriterC.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder013.GetValue(Me))))
                SelfHolder014.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0452.GetValue(Me))), LinearDimension))
                AngularOutlineWriterD.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder015.GetValue(Me))))
                SelfHolder020.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0462.GetValue(Me))), LinearDimension))
                AngularOutlineWriterE.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder021.GetValue(Me))))
                SelfHolder022.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0472.GetValue(Me))), LinearDimension))
                AngularOutlineWriterF.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder023.GetValue(Me))))
                SelfHolder032.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0482.GetValue(Me))), LinearDimension))
                AngularOutlineWriterG.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder033.GetValue(Me))))
                SelfHolder034.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0492.GetValue(Me))), LinearDimension))
                AngularOutlineWriterH.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder035.GetValue(Me))))
            Catch ex As Exception
            End Try
        End If
        ' One angular pair. Its style value comes from AngularStyleReaderA, which is passed to
        ' SingletonSlot069 along with the id resolved from SelfHolder037.
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                SelfHolder036.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0502.GetValue(Me))), AngularDimension))
                AngularStyleWriterA.SetValue(Me, SingletonSlot069.GetValue(ObjectIdResolver.Resolve(SelfHolder037.GetValue(Me)), AngularStyleReaderA.GetValue(Me)))
            Catch ex As Exception
            End Try
        End If
        ' The radial group behind SingletonSlot072, laid out exactly like the one in
        ' ApplyMixedDimensions.
        If SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' The result is Nothing when the found geometry is not a RadialDimension, or when
                ' FindObject's result yields nothing to cast.
                SelfHolder040.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindObject(DocumentAccess2.GetObjects(doc), InstanceHolder0512.GetValue(Me))), RadialDimension))
                ' An exception while resolving SelfHolder041 is absorbed here, so SelfHolder040
                ' keeps the dimension stored just above.
                Try
                    AngularRadialWriterA.SetValue(Me, SingletonSlot057.GetValue(ObjectIdResolver.Resolve(SelfHolder041.GetValue(Me))))
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If
    End Function

End Class
