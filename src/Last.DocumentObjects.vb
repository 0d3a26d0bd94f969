' Moves a last's geometry between the Rhino document and the fields of the Last class.
' ImportDimensions reads linear dimension objects back through stored ids and keeps their rounded
' values. SaveDocumentObjects adds every part to the document and records the returned ids. On
' interactive runs it also builds a box cutter, can trim the main body, and either adds that body
' to the document or only draws it through the preview conduit. ApplyLayerSettings dispatches to
' per-layer methods according to the selected layer names. All three read their switches from
' RhinoDoc.ActiveDoc's settings even when another document is passed in, while objects are found
' in and added to the doc argument.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Collections
Imports Rhino.Display

Partial Public Class Last

    ''' <summary>
    ''' Refreshes the Dimension fields in two independent groups, four main and eight extra, each
    ''' gated by its own setting. A missing id, where Find gives Nothing, or an object that is not a
    ''' LinearDimension makes the next member access throw. The Catch then abandons the rest of that
    ''' group, so fields before the failing one hold new values and those after it keep their old
    ''' ones.
    ''' </summary>
    Friend Function ImportDimensions(ByVal doc As RhinoDoc)
        Dim settings = RhinoDoc.ActiveDoc.GetDocumentSettings()

        If RhinoDoc.ActiveDoc.GetDocumentSettings().ShowMainDimensions = True Then
            Try
                ' Ids are looked up in the doc argument, while the gating setting comes from the
                ' active document.
                Me.Dimension1 = TryCast(doc.Objects.Find(Me.Dimension1Id).Geometry, LinearDimension)
                ' Math.Round with no digit count rounds halves to the nearest even whole number,
                ' so a measured 12.5 is stored as 12 and 13.5 as 14.
                Me.Dimension1Value = Math.Round(Me.Dimension1.NumericValue)
                Me.Dimension2 = TryCast(doc.Objects.Find(Me.Dimension2Id).Geometry, LinearDimension)
                Me.Dimension2Value = Math.Round(Me.Dimension2.NumericValue)
                Me.Dimension3 = TryCast(doc.Objects.Find(Me.Dimension3Id).Geometry, LinearDimension)
                Me.Dimension3Value = Math.Round(Me.Dimension3.NumericValue)
                Me.Dimension4 = TryCast(doc.Objects.Find(Me.Dimension4Id).Geometry, LinearDimension)
                Me.Dimension4Value = Math.Round(Me.Dimension4.NumericValue)
            Catch ex As Exception
            End Try
        End If

        ' The extra group runs even when the main group failed or was switched off, because each
        ' group has its own Try.
        If RhinoDoc.ActiveDoc.GetDocumentSettings().ShowExtraDimensions = True Then
            Try
                Me.Dimension5 = TryCast(doc.Objects.Find(Me.Dimension5Id).Geometry, LinearDimension)
                Me.Dimension5Value = Math.Round(Me.Dimension5.NumericValue)
                Me.Dimension6 = TryCast(doc.Objects.Find(Me.Dimension6Id).Geometry, LinearDimension)
                Me.Dimension6Value = Math.Round(Me.Dimension6.NumericValue)
                Me.Dimension7 = TryCast(doc.Objects.Find(Me.Dimension7Id).Geometry, LinearDimension)
                Me.Dimension7Value = Math.Round(Me.Dimension7.NumericValue)
                Me.Dimension8 = TryCast(doc.Objects.Find(Me.Dimension8Id).Geometry, LinearDimension)
                Me.Dimension8Value = Math.Round(Me.Dimension8.NumericValue)
                Me.Dimension9 = TryCast(doc.Objects.Find(Me.Dimension9Id).Geometry, LinearDimension)
                Me.Dimension9Value = Math.Round(Me.Dimension9.NumericValue)
                Me.Dimension10 = TryCast(doc.Objects.Find(Me.Dimension10Id).Geometry, LinearDimension)
                Me.Dimension10Value = Math.Round(Me.Dimension10.NumericValue)
                Me.Dimension11 = TryCast(doc.Objects.Find(Me.Dimension11Id).Geometry, LinearDimension)
                Me.Dimension11Value = Math.Round(Me.Dimension11.NumericValue)
                Me.Dimension12 = TryCast(doc.Objects.Find(Me.Dimension12Id).Geometry, LinearDimension)
                Me.Dimension12Value = Math.Round(Me.Dimension12.NumericValue)
            Catch ex As Exception
            End Try
        End If
    End Function

    ''' <summary>
    ''' Adds every part of the last to doc and stores each returned id in its PartNN field. Then,
    ''' only when ExecutionType is False, it switches the view, builds the cutter and places the
    ''' main body. The return value is True only on that second path; with ExecutionType True it
    ''' returns the default False even though the parts were added.
    ''' </summary>
    Friend Function SaveDocumentObjects(ByVal doc As RhinoDoc, ByVal ExecutionType As Boolean) As Boolean
        Dim result As Boolean
        Dim settings = RhinoDoc.ActiveDoc.GetDocumentSettings()
        Dim att = New ObjectAttributes()
        ' All part objects share this one attribute instance from PreviewModule.CurrentAttribute,
        ' and only Name is changed before each Add, so the parts differ only in name.
        att = CType(PreviewModule.CurrentAttribute(RhinoDoc.ActiveDoc.GetDocumentSettings()), ObjectAttributes)

        ' Each name line and the Add after it form a pair: moving an Add above its name line would
        ' give that object the previous part's name.
        att.Name = StringTable.sus(118391)
        Me.Part01Id = doc.Objects.Add(Me.CHmA, att)
        att.Name = StringTable.sus(118345)
        Me.Part02Id = doc.Objects.Add(Me.CHlA, att)
        att.Name = StringTable.sus(118338)
        Me.Part03Id = doc.Objects.Add(Me.CAmA, att)
        att.Name = StringTable.sus(118343)
        Me.Part04Id = doc.Objects.Add(Me.CAlA, att)
        att.Name = StringTable.sus(118360)
        Me.Part05Id = doc.Objects.Add(Me.CLb, att)
        att.Name = StringTable.sus(118364)
        Me.Part06Id = doc.Objects.Add(Me.CLbm, att)
        att.Name = StringTable.sus(118352)
        Me.Part07Id = doc.Objects.Add(Me.CLbl, att)
        att.Name = StringTable.sus(118356)
        Me.Part08Id = doc.Objects.Add(Me.CLbf, att)
        att.Name = StringTable.sus(118184)
        Me.Part09Id = doc.Objects.Add(Me.CLt, att)
        att.Name = StringTable.sus(118188)
        Me.Part10Id = doc.Objects.Add(Me.CDp, att)
        att.Name = StringTable.sus(118176)
        Me.Part11Id = doc.Objects.Add(Me.CDpExtension, att)
        att.Name = StringTable.sus(118180)
        Me.Part12Id = doc.Objects.Add(Me.CHb, att)
        att.Name = StringTable.sus(118193)
        Me.Part13Id = doc.Objects.Add(Me.CHp, att)
        att.Name = StringTable.sus(118146)
        Me.Part14Id = doc.Objects.Add(Me.CHm, att)
        att.Name = StringTable.sus(118175)
        Me.Part15Id = doc.Objects.Add(Me.CHl, att)
        att.Name = StringTable.sus(118248)
        Me.Part16Id = doc.Objects.Add(Me.CAm, att)
        att.Name = StringTable.sus(118252)
        Me.Part17Id = doc.Objects.Add(Me.CAl, att)
        att.Name = StringTable.sus(118241)
        Me.Part18Id = doc.Objects.Add(Me.CBG, att)
        att.Name = StringTable.sus(118266)
        Me.Part19Id = doc.Objects.Add(Me.CBGp, att)
        att.Name = StringTable.sus(118271)
        Me.Part20Id = doc.Objects.Add(Me.CLHG, att)
        att.Name = StringTable.sus(118256)
        Me.Part21Id = doc.Objects.Add(Me.CSHG, att)
        att.Name = StringTable.sus(118261)
        Me.Part22Id = doc.Objects.Add(Me.CAG, att)
        att.Name = StringTable.sus(118222)
        Me.Part23Id = doc.Objects.Add(Me.CIG, att)
        att.Name = StringTable.sus(118211)
        Me.Part24Id = doc.Objects.Add(Me.CIGp, att)
        att.Name = StringTable.sus(118212)
        Me.Part25Id = doc.Objects.Add(Me.CWG, att)
        att.Name = StringTable.sus(118233)
        Me.Part26Id = doc.Objects.Add(Me.CWGp, att)
        att.Name = StringTable.sus(118226)
        Me.Part27Id = doc.Objects.Add(Me.CW2G, att)
        att.Name = StringTable.sus(118231)
        ' Part28Id holds whichever profile the setting selects; the other one is not added at all.
        If RhinoDoc.ActiveDoc.GetDocumentSettings().UseAlternateProfile = False Then
            Me.Part28Id = doc.Objects.Add(Me.CW2Gp, att)
        Else
            Me.Part28Id = doc.Objects.Add(Me.Part28Alternate, att)
        End If
        att.Name = StringTable.sus(118063)
        Me.Part29Id = doc.Objects.Add(Me.CHG, att)
        att.Name = StringTable.sus(118049)
        Me.Part30Id = doc.Objects.Add(Me.CHGp, att)
        att.Name = StringTable.sus(118075)
        Me.Part31Id = doc.Objects.Add(Me.CA1G, att)
        att.Name = StringTable.sus(118077)
        Me.Part32Id = doc.Objects.Add(Me.CA1Gp, att)
        att.Name = StringTable.sus(118070)
        Me.Part33Id = doc.Objects.Add(Me.CA2G, att)
        att.Name = StringTable.sus(118027)
        Me.Part34Id = doc.Objects.Add(Me.CA2Gp, att)
        att.Name = StringTable.sus(118028)
        Me.Part35Id = doc.Objects.Add(Me.C1C, att)

        ' Part36Id is written only when HasExtraPart is set; otherwise it keeps its earlier value.
        If Me.HasExtraPart Then
            att.Name = StringTable.sus(118017)
            Me.Part36Id = doc.Objects.Add(Me.CLBW, att)
        End If

        ' For the second variant, Part35Id is reassigned to the variant object, so the C1C object
        ' added above remains in doc without its id held here. Part37Id to Part42Id are written
        ' only on this path.
        If Me.IsSecondVariant Then
            att.Name = StringTable.sus(118042)
            Me.Part35Id = doc.Objects.Add(Me.Part35Variant, att)
            att.Name = StringTable.sus(118047)
            Me.Part37Id = doc.Objects.Add(Me.CLTW, att)
            att.Name = StringTable.sus(118032)
            Me.Part38Id = doc.Objects.Add(Me.C1Cm, att)
            att.Name = StringTable.sus(118037)
            Me.Part39Id = doc.Objects.Add(Me.C1Cl, att)
            att.Name = StringTable.sus(118126)
            Me.Part40Id = doc.Objects.Add(Me.CLTWm, att)
            att.Name = StringTable.sus(118115)
            Me.Part41Id = doc.Objects.Add(Me.CLTWl, att)
            att.Name = StringTable.sus(118140)
            Me.Part42Id = doc.Objects.Add(Me.CLBWm, att)
        End If

        ' Construction curves all get one shared name and their ids are not stored, so they cannot
        ' be reached through the Part fields later.
        If RhinoDoc.ActiveDoc.GetDocumentSettings().SaveConstructionCurves = True Then
            For Each crv As NurbsCurve In Me.ConstructionCurves
                att.Name = StringTable.sus(118089)
                doc.Objects.Add(crv, att)
            Next
        End If

        ' The Then branch is empty: with ExecutionType True nothing below runs and result stays
        ' False.
        If ExecutionType Then
        Else
            Dim view As RhinoView = doc.Views.ActiveView
            ' A parallel view is switched to perspective with a lens length from the data table.
            ' An active view already in perspective is left as it is, and a missing active view
            ' skips the switch.
            If view IsNot Nothing AndAlso view.ActiveViewport.IsPerspectiveProjection = False Then
                view.ActiveViewport.ChangeToPerspectiveProjection(True, DataTables.GetDouble(54))
            End If

            ' Without an axis curve no cutter is built, and CutterBrep keeps whatever it held
            ' before; the IncludeChopToe branches below still use it.
            If Me.AxisCurve IsNot Nothing Then
                Dim axis As Vector3d = Me.AxisCurve.TangentAtStart
                ' The start tangent is turned by ChopToeAngle about world Z before its heading is
                ' measured, so the cutter follows the axis direction tilted by that angle.
                axis.Rotate(Me.ChopToeAngle, Vector3d.ZAxis)
                ' VectorAngle is unsigned, from 0 to pi: a tangent 30 degrees to either side of X
                ' gives pi/6. The Y test on the next line is therefore what sets the turning
                ' direction.
                Dim angle As Double = Vector3d.VectorAngle(Vector3d.XAxis, axis)
                If axis.Y < DataTables.GetDouble(13) Then angle = -angle
                ' The cut point is measured back from the end of the axis by ChopToeDistance along its
                ' length: a 250 unit curve with ChopToeDistance 30 gives the point at arc length 220.
                Dim cutPoint As Point3d = Me.AxisCurve.PointAtLength(Me.AxisCurve.GetLength() - Me.ChopToeDistance)
                ' Only the X of the cut point is kept. Y and Z come from the table, so the box is
                ' placed along X by the cut point at a table-given Y and Z.
                Dim origin As New Point3d(cutPoint.X, DataTables.GetDouble(11), DataTables.GetDouble(11))
                ' With X and Z as its plane axes, the plane's normal is X cross Z, which is minus
                ' Y. The three box intervals therefore run along world X, world Z and minus Y.
                Dim cutPlane As New Plane(origin, Vector3d.XAxis, Vector3d.ZAxis)
                ' All three sides use the same two table bounds, so the cutter is a cube in that
                ' plane.
                Dim cutBox As New Box(cutPlane, New Interval(DataTables.GetDouble(13), DataTables.GetDouble(34)), New Interval(DataTables.GetDouble(13), DataTables.GetDouble(34)), New Interval(DataTables.GetDouble(13), DataTables.GetDouble(34)))
                Me.CutterBrep = cutBox.ToBrep()
                ' The rotation pivots on the cut point itself, so the point where the axis is cut
                ' stays fixed while the cube turns by the signed angle.
                Me.CutterBrep.Rotate(-angle, Vector3d.ZAxis, cutPoint)
            End If

            Dim previewAtt = New ObjectAttributes()
            ' Bodies placed below use a separate attribute from PreviewAttribute with one fixed
            ' name, distinct from the part attribute above.
            previewAtt = CType(PreviewModule.PreviewAttribute(RhinoDoc.ActiveDoc.GetDocumentSettings()), ObjectAttributes)
            previewAtt.Name = StringTable.sus(118092)

            ' Three switches select the branch. MakeSubD picks Brep or SubD bodies, IsRevised
            ' picks the revised fields and deletes the old objects first, and IsSecondVariant
            ' picks the first or second body.
            If Me.MakeSubD = False Then
                If Me.IsRevised = False Then
                    If Me.IsSecondVariant = False Then
                        If Me.IncludeChopToe Then
                            ' The cutter is subtracted with a table tolerance. When the difference
                            ' returns Nothing, the body stays uncut; when it returns several
                            ' pieces, only the first is kept as the new body.
                            Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.LastBrep, Me.CutterBrep, DataTables.GetDouble(16))
                            If trimmed IsNot Nothing Then Me.LastBrep = trimmed(0).DuplicateBrep()
                        End If
                        ' Or evaluates both sides. The body goes into doc when KeepInDocument is
                        ' set or when the active document's name differs from a table string.
                        ' Otherwise it is only drawn by the preview conduit, and LastBrepId keeps
                        ' its earlier value. The other Brep branches follow the same pattern.
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.LastBrepId = doc.Objects.AddBrep(Me.LastBrep, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.LastBrep, StringTable.sus(118104), Nothing)
                        End If
                    Else
                        If Me.IncludeChopToe Then
                            Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.LastBrep2, Me.CutterBrep, DataTables.GetDouble(16))
                            If trimmed IsNot Nothing Then Me.LastBrep2 = trimmed(0).DuplicateBrep()
                        End If
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.LastBrep2Id = doc.Objects.AddBrep(Me.LastBrep2, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.LastBrep2, StringTable.sus(118104), Nothing)
                        End If
                    End If
                Else
                    ' Both old Brep ids are deleted whichever variant is active, so a revision
                    ' removes the first and second old bodies before one new body is added.
                    doc.Objects.Delete(Me.OldBrepId, True)
                    doc.Objects.Delete(Me.OldBrep2Id, True)
                    If Me.IsSecondVariant = False Then
                        If Me.IncludeChopToe Then
                            Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.RevisedBrep, Me.CutterBrep, DataTables.GetDouble(16))
                            If trimmed IsNot Nothing Then Me.RevisedBrep = trimmed(0).DuplicateBrep()
                        End If
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.RevisedBrepId = doc.Objects.AddBrep(Me.RevisedBrep, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.RevisedBrep, StringTable.sus(118104), Nothing)
                        End If
                    Else
                        If Me.IncludeChopToe Then
                            Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.RevisedBrep2, Me.CutterBrep, DataTables.GetDouble(16))
                            If trimmed IsNot Nothing Then Me.RevisedBrep2 = trimmed(0).DuplicateBrep()
                        End If
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.RevisedBrep2Id = doc.Objects.AddBrep(Me.RevisedBrep2, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.RevisedBrep2, StringTable.sus(118104), Nothing)
                        End If
                    End If
                End If
            Else
                ' In SubD mode the cutter is applied only when IncludeChopToe is set and IsRevised
                ' is not. Revised SubD bodies and bodies without chop toe are added as SubD with
                ' no trimming.
                If Me.IncludeChopToe And Me.IsRevised = False Then
                    If Me.IsSecondVariant = False Then
                        Dim subDAtt = New ObjectAttributes()
                        subDAtt.Name = StringTable.sus(118109)
                        ' The SubD is added with fresh attributes that carry only a name, not the
                        ' preview attribute used for the final body.
                        Dim subDId As Guid = doc.Objects.AddSubD(Me.BLSubD, subDAtt)
                        ' The next line takes MostRecentObject as the conversion result, so the
                        ' object this script creates last must be the converted Brep, with nothing
                        ' added in between.
                        RhinoApp.RunScript(StringTable.sus(117928), False)
                        Dim convertedId As Guid = doc.Objects.MostRecentObject().Id
                        Me.ConvertedBrep = TryCast(doc.Objects.Find(convertedId).Geometry, Brep)
                        ' The converted object is removed from doc once its Brep has been read;
                        ' from this step only the trimmed copy added below and the SubD added
                        ' above remain.
                        doc.Objects.Delete(convertedId, True)
                        ' Unlike the Brep branches, the difference runs whenever this branch is
                        ' reached, because IncludeChopToe was already checked above.
                        Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.ConvertedBrep, Me.CutterBrep, DataTables.GetDouble(16))
                        If trimmed IsNot Nothing Then Me.ConvertedBrep = trimmed(0).DuplicateBrep()
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.ConvertedBrepId = doc.Objects.AddBrep(Me.ConvertedBrep, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.ConvertedBrep, StringTable.sus(118104), Nothing)
                        End If
                        ' The text is taken after the add. In the preview-only path
                        ' ConvertedBrepId was not set here, so the text repeats its earlier value.
                        Me.ConvertedBrepIdText = Me.ConvertedBrepId.ToString()
                    Else
                        Dim subDAtt = New ObjectAttributes()
                        subDAtt.Name = StringTable.sus(117997)
                        Dim subDId As Guid = doc.Objects.AddSubD(Me.LastSubD2, subDAtt)
                        RhinoApp.RunScript(StringTable.sus(118014), False)
                        Dim convertedId As Guid = doc.Objects.MostRecentObject().Id
                        Me.ConvertedBrep2 = TryCast(doc.Objects.Find(convertedId).Geometry, Brep)
                        doc.Objects.Delete(convertedId, True)
                        Dim trimmed As Brep() = Brep.CreateBooleanDifference(Me.ConvertedBrep2, Me.CutterBrep, DataTables.GetDouble(16))
                        If trimmed IsNot Nothing Then Me.ConvertedBrep2 = trimmed(0).DuplicateBrep()
                        If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                            Me.ConvertedBrep2Id = doc.Objects.AddBrep(Me.ConvertedBrep2, previewAtt)
                        Else
                            PreviewModule.PreviewConduit.AddObject(Me.ConvertedBrep2, StringTable.sus(118104), Nothing)
                        End If
                        Me.ConvertedBrep2IdText = Me.ConvertedBrep2Id.ToString()
                    End If
                Else
                    If Me.IsRevised = False Then
                        If Me.IsSecondVariant = False Then
                            If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                                ' Here ConvertedBrepId holds the id of a SubD object, not a Brep,
                                ' while the preview path converts the SubD with ToBrep only for
                                ' drawing.
                                Me.ConvertedBrepId = doc.Objects.AddSubD(Me.BLSubD, previewAtt)
                            Else
                                PreviewModule.PreviewConduit.AddObject(Me.BLSubD.ToBrep(), StringTable.sus(118104), Nothing)
                            End If
                            Me.ConvertedBrepIdText = Me.ConvertedBrepId.ToString()
                        Else
                            If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                                Me.ConvertedBrep2Id = doc.Objects.AddSubD(Me.LastSubD2, previewAtt)
                            Else
                                PreviewModule.PreviewConduit.AddObject(Me.LastSubD2.ToBrep(), StringTable.sus(118104), Nothing)
                            End If
                            Me.ConvertedBrep2IdText = Me.ConvertedBrep2Id.ToString()
                        End If
                    Else
                        ' As in the Brep branch, both old SubD ids are deleted before the new
                        ' revised SubD is added, whichever variant is active.
                        doc.Objects.Delete(Me.OldSubDId, True)
                        doc.Objects.Delete(Me.OldSubD2Id, True)
                        If Me.IsSecondVariant = False Then
                            If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                                Me.RevisedSubDId = doc.Objects.AddSubD(Me.RevisedSubD, previewAtt)
                            Else
                                PreviewModule.PreviewConduit.AddObject(Me.RevisedSubD.ToBrep(), StringTable.sus(118104), Nothing)
                            End If
                            ' The text field stores OldSubDId, the id of the object just deleted,
                            ' rather than RevisedSubDId.
                            Me.OldSubDIdText = Me.OldSubDId.ToString()
                        Else
                            If Me.KeepInDocument Or RhinoDoc.ActiveDoc.Name <> StringTable.sus(118083) Then
                                Me.RevisedSubD2Id = doc.Objects.AddSubD(Me.RevisedSubD2, previewAtt)
                            Else
                                PreviewModule.PreviewConduit.AddObject(Me.RevisedSubD2.ToBrep(), StringTable.sus(118104), Nothing)
                            End If
                            Me.OldSubD2IdText = Me.OldSubD2Id.ToString()
                        End If
                    End If
                End If
            End If
            ' This line is reached on every ExecutionType False path, including those where the
            ' body was only previewed or a trim returned Nothing.
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Calls the ApplyLayer methods in ascending order, passing False, for each name found in the
    ''' active document's SelectedLayers. Where several names lead to one method, any one of them
    ''' triggers it, and it still runs only once. The return value is always True.
    ''' </summary>
    Friend Function ApplyLayerSettings(ByVal doc As RhinoDoc) As Boolean
        Dim settings = RhinoDoc.ActiveDoc.GetDocumentSettings()
        If settings.SelectedLayers.Contains(StringTable.sus(117809)) Then Me.ApplyLayer01(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117770)) Then Me.ApplyLayer02(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117775)) Then Me.ApplyLayer03(doc, False)
        ' Or is not short-circuit here, so every Contains test in the condition is evaluated. The
        ' outcome is the same as OrElse would give for these lookups.
        If settings.SelectedLayers.Contains(StringTable.sus(117760)) Or settings.SelectedLayers.Contains(StringTable.sus(117764)) Or settings.SelectedLayers.Contains(StringTable.sus(117784)) Or settings.SelectedLayers.Contains(StringTable.sus(117789)) Or settings.SelectedLayers.Contains(StringTable.sus(117870)) Then Me.ApplyLayer04(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117883)) Or settings.SelectedLayers.Contains(StringTable.sus(117885)) Then Me.ApplyLayer05(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117879)) Or settings.SelectedLayers.Contains(StringTable.sus(117833)) Then Me.ApplyLayer06(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117827)) Or settings.SelectedLayers.Contains(StringTable.sus(117829)) Then Me.ApplyLayer07(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117855)) Then Me.ApplyLayer08(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117843)) Or settings.SelectedLayers.Contains(StringTable.sus(117844)) Or settings.SelectedLayers.Contains(StringTable.sus(117673)) Then Me.ApplyLayer09(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117666)) Or settings.SelectedLayers.Contains(StringTable.sus(117671)) Or settings.SelectedLayers.Contains(StringTable.sus(117688)) Then Me.ApplyLayer10(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117693)) Then Me.ApplyLayer11(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117685)) Or settings.SelectedLayers.Contains(StringTable.sus(117647)) Or settings.SelectedLayers.Contains(StringTable.sus(117633)) Then Me.ApplyLayer12(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117659)) Or settings.SelectedLayers.Contains(StringTable.sus(117660)) Or settings.SelectedLayers.Contains(StringTable.sus(117649)) Then Me.ApplyLayer13(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117738)) Or settings.SelectedLayers.Contains(StringTable.sus(117735)) Or settings.SelectedLayers.Contains(StringTable.sus(117744)) Or settings.SelectedLayers.Contains(StringTable.sus(117748)) Or settings.SelectedLayers.Contains(StringTable.sus(117704)) Or settings.SelectedLayers.Contains(StringTable.sus(117709)) Then Me.ApplyLayer14(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117702)) Or settings.SelectedLayers.Contains(StringTable.sus(117715)) Or settings.SelectedLayers.Contains(StringTable.sus(117548)) Or settings.SelectedLayers.Contains(StringTable.sus(117536)) Or settings.SelectedLayers.Contains(StringTable.sus(117540)) Or settings.SelectedLayers.Contains(StringTable.sus(117561)) Then Me.ApplyLayer15(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117554)) Then Me.ApplyLayer16(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117559)) Then Me.ApplyLayer17(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117512)) Then Me.ApplyLayer18(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117517)) Then Me.ApplyLayer19(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117510)) Then Me.ApplyLayer20(doc, False)
        If settings.SelectedLayers.Contains(StringTable.sus(117531)) Then Me.ApplyLayer21(doc, False)
        ' ApplyLayer22 runs last, and only when MergeLayers is off and more than one name is
        ' selected; an empty or single selection skips it. Its flag is the inverse of LockLayers:
        ' True when layers are not locked.
        If RhinoDoc.ActiveDoc.GetDocumentSettings().MergeLayers = False And settings.SelectedLayers.Count > 1 Then
            If RhinoDoc.ActiveDoc.GetDocumentSettings().LockLayers = True Then
                Me.ApplyLayer22(doc, False)
            Else
                Me.ApplyLayer22(doc, True)
            End If
        End If
        Return True
    End Function

End Class
