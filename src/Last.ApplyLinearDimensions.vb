' Refreshes the cached geometry fields of Last from dimension objects in a Rhino document, so that
' edits made to those dimensions flow back into the stored parameters. Each value is read the same
' way: the object is found by its stored ID, its geometry is cast to the expected dimension type,
' its ID is resolved through ObjectIdResolver, and the number is taken from a value holder such as
' SingletonSlot057. ApplyLinearDimensions moves the end point and ApplyLinearDimensionsAlt moves
' the start point, and each recomputes the center from both. ApplyAllDimensions refreshes every
' group that the document settings enable. The enabling flags are always read from
' RhinoDoc.ActiveDoc while objects are looked up in the doc argument, and every group runs inside
' a Try whose Catch discards the error.
Imports Rhino
Imports Rhino.Geometry
Partial Public Class Last


#Region "Linear Dim Update"

    ''' <summary>
    ''' Reads the X and Y end-point dimensions into EndPositionX and EndPositionY, then recomputes
    ''' CenterPositionX and CenterPositionY from them and the current start fields. The center is
    ''' therefore only consistent if the start fields already hold current values, for example from
    ''' ApplyLinearDimensionsAlt or ApplyAllDimensions.
    ''' </summary>
    Friend Function ApplyLinearDimensions(ByVal doc As RhinoDoc)
        Dim DocSet As DocumentSettings = DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc)

        ' The MorRepeat flag is converted with CBool; when it is False, the end fields and the
        ' center keep their previous values.
        If CBool(DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).MorRepeat) Then
            Try
                ' doc.Objects.Find returns Nothing for an ID not in the document, so .Geometry
                ' then throws and the Catch abandons the rest of the block. Fields assigned before
                ' that point keep their new values: if the Y dimension is missing, EndPositionX is
                ' updated but EndPositionY and the center are not.
                Geo_EndX_LinearDimension = TryCast(doc.Objects.Find(Geo_EndX_LinearDimensionID).Geometry, LinearDimension)
                EndPositionX = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_EndX_LinearDimension))
                Geo_EndY_LinearDimension = TryCast(doc.Objects.Find(Geo_EndY_LinearDimensionID).Geometry, LinearDimension)
                EndPositionY = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_EndY_LinearDimension))
                ' The center is the sum of start and end divided by DataTables entry 1; with
                ' StartPositionX 10 and EndPositionX 30 it is 40 divided by that entry.
                CenterPositionX = (StartPositionX + EndPositionX) / DataTables.GetDouble(1)
                CenterPositionY = (StartPositionY + EndPositionY) / DataTables.GetDouble(1)
            Catch ex As Exception
            End Try
        End If

        ' These two assignments run outside the MorRepeat check and the Try, so DimensionFactorA
        ' and DimensionFactorB both take DataTables entry 27 on every call, even when the reads
        ' above failed or were skipped.
        DimensionFactorA = DataTables.GetDouble(27)
        DimensionFactorB = DataTables.GetDouble(27)
    End Function

    ''' <summary>
    ''' Mirror of ApplyLinearDimensions for the start point: it overwrites StartPositionX and
    ''' StartPositionY and recomputes the center with the existing end fields, so calling one method
    ''' after the other bases the center on both freshly read ends.
    ''' </summary>
    Friend Function ApplyLinearDimensionsAlt(ByVal doc As RhinoDoc)
        Dim DocSet As DocumentSettings = DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc)

        If CBool(DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).MorRepeat) Then
            Try
                Geo_StartX_LinearDimension = TryCast(doc.Objects.Find(Geo_StartX_LinearDimensionID).Geometry, LinearDimension)
                StartPositionX = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_StartX_LinearDimension))
                Geo_StartY_LinearDimension = TryCast(doc.Objects.Find(Geo_StartY_LinearDimensionID).Geometry, LinearDimension)
                StartPositionY = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_StartY_LinearDimension))
                CenterPositionX = (StartPositionX + EndPositionX) / DataTables.GetDouble(1)
                CenterPositionY = (StartPositionY + EndPositionY) / DataTables.GetDouble(1)
            Catch ex As Exception
            End Try
        End If

        DimensionFactorA = DataTables.GetDouble(27)
        DimensionFactorB = DataTables.GetDouble(27)
    End Function
#End Region

#Region "All Dim Update"

    ''' <summary>
    ''' Refreshes each dimension group that the active document enables: arch repeat lengths, morph
    ''' lengths with the center shift, plane angles, the extra arc radius, and the arc radii with
    ''' the extra-arc lookup. Each group has its own Try, so a failure skips only the rest of that
    ''' group and later groups still run.
    ''' </summary>
    Friend Function ApplyAllDimensions(ByVal doc As RhinoDoc)
        Dim DocSet As DocumentSettings = DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc)

        ' In this group a missing object aborts all reads after it, so the order of the lines
        ' decides which lengths stay current; the extra length is read last and only when
        ' HasExtraPlane is set.
        If DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).ArchRepeat = True Then
            Try
                Rep_Arc1Length_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc1Length_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc1Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1Length_LinearDimension))
                Rep_Arc1Width_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc1Width_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc1Width_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1Width_LinearDimension))
                ' Both percentages have the form (a * L + b) * c / d in Rep_Arc1Depth_Length,
                ' which this method does not read from a dimension. For depth, a and b are entries
                ' 133 and 134; for height, they are entries 702 and 95; c and d are entries 31 and
                ' 32 for both.
                Rep_Arc1Depth_PositionPercent = (DataTables.GetDouble(133) * Rep_Arc1Depth_Length + DataTables.GetDouble(134)) * DataTables.GetDouble(31) / DataTables.GetDouble(32)
                Rep_Arc1Height_PositionPercent = (DataTables.GetDouble(702) * Rep_Arc1Depth_Length + DataTables.GetDouble(95)) * DataTables.GetDouble(31) / DataTables.GetDouble(32)
                Rep_Arc1Thick_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc1Thick_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc1Thick_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1Thick_LinearDimension))
                Rep_Arc2Length_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc2Length_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc2Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc2Length_LinearDimension))
                Rep_Arc2Width_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc2Width_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc2Width_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc2Width_LinearDimension))
                Rep_Arc2Thick_LinearDimension = TryCast(doc.Objects.Find(Rep_Arc2Thick_LinearDimensionID).Geometry, LinearDimension)
                Rep_Arc2Thick_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc2Thick_LinearDimension))
                Rep_Morph1Length_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph1Length_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph1Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph1Length_LinearDimension))
                Rep_Morph1Width_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph1Width_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph1Width_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph1Width_LinearDimension))
                Rep_Morph1Thick_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph1Thick_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph1Thick_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph1Thick_LinearDimension))
                Rep_Morph2Length_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph2Length_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph2Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph2Length_LinearDimension))
                Rep_Morph2Width_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph2Width_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph2Width_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph2Width_LinearDimension))
                Rep_Morph2Thick_LinearDimension = TryCast(doc.Objects.Find(Rep_Morph2Thick_LinearDimensionID).Geometry, LinearDimension)
                Rep_Morph2Thick_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Morph2Thick_LinearDimension))
                If HasExtraPlane Then
                    Rep_ExtraLength_LinearDimension = TryCast(doc.Objects.Find(Rep_ExtraLength_LinearDimensionID).Geometry, LinearDimension)
                    Rep_ExtraLength_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_ExtraLength_LinearDimension))
                End If
            Catch ex As Exception
            End Try
        End If

        ' The four morph lengths are read before the center, so a missing morph dimension leaves
        ' the center and all start and end fields unchanged.
        If DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).MorRepeat = True Then
            Try
                Geo_Morph1Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Morph1Length_LinearDimensionID).Geometry, LinearDimension)
                Geo_Morph1Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Morph1Length_LinearDimension))
                Geo_Morph2Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Morph2Length_LinearDimensionID).Geometry, LinearDimension)
                Geo_Morph2Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Morph2Length_LinearDimension))
                Geo_Morph4Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Morph4Length_LinearDimensionID).Geometry, LinearDimension)
                Geo_Morph4Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Morph4Length_LinearDimension))
                Geo_Morph3Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Morph3Length_LinearDimensionID).Geometry, LinearDimension)
                Geo_Morph3Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Morph3Length_LinearDimension))
                ' The old center is kept so that the start and end points can be translated by how
                ' far the center dimensions moved.
                Dim OldCenterX As Double = CenterPositionX
                Dim OldCenterY As Double = CenterPositionY
                Geo_CenterX_LinearDimension = TryCast(doc.Objects.Find(Geo_CenterX_LinearDimensionID).Geometry, LinearDimension)
                ' The new X is held in a local and only stored after Y is read. If the Y lookup
                ' throws, neither center field changes and the start and end points are not
                ' shifted out of step with the center.
                Dim NewCenterX As Double = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_CenterX_LinearDimension))
                Geo_CenterY_LinearDimension = TryCast(doc.Objects.Find(Geo_CenterY_LinearDimensionID).Geometry, LinearDimension)
                CenterPositionY = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_CenterY_LinearDimension))
                CenterPositionX = NewCenterX
                ' Both ends move by the same offset, so the span between them keeps its length.
                ' For example, old center (5, 5) and new center (8, 4) give an offset of (3, -1),
                ' moving start (0, 0) to (3, -1) and end (10, 10) to (13, 9).
                EndPositionX = EndPositionX + (CenterPositionX - OldCenterX)
                EndPositionY = EndPositionY + (CenterPositionY - OldCenterY)
                StartPositionX = StartPositionX + (CenterPositionX - OldCenterX)
                StartPositionY = StartPositionY + (CenterPositionY - OldCenterY)
                ' The extra lengths are read after the shift, so a missing extra dimension does
                ' not undo it.
                If HasExtraPlane Then
                    Geo_Extra1Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Extra1Length_LinearDimensionID).Geometry, LinearDimension)
                    Geo_Extra1Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Extra1Length_LinearDimension))
                    Geo_Extra2Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Extra2Length_LinearDimensionID).Geometry, LinearDimension)
                    Geo_Extra2Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Extra2Length_LinearDimension))
                    Geo_Extra3Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Extra3Length_LinearDimensionID).Geometry, LinearDimension)
                    Geo_Extra3Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Extra3Length_LinearDimension))
                    Geo_Extra4Length_LinearDimension = TryCast(doc.Objects.Find(Geo_Extra4Length_LinearDimensionID).Geometry, LinearDimension)
                    Geo_Extra4Length_LinearDimensionLength = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Geo_Extra4Length_LinearDimension))
                End If
            Catch ex As Exception
            End Try
        End If

        ' Each angle is taken from SingletonSlot069 with the resolved dimension and the matching
        ' AngleReference field. Plane 3 is read only when HasPlane is False, plane 8 only with
        ' HasSidePlane, and planes 9 and 10 only with HasExtraPlane; a failure skips all later
        ' planes in this group.
        If DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).GeometryHighlight = True Then
            Try
                Geo_AnlPla1_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla1_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla1_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla1_AngularDimension), Geo_AnlPla1_AngleReference)
                Geo_AnlPla2_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla2_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla2_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla2_AngularDimension), Geo_AnlPla2_AngleReference)
                If HasPlane = False Then
                    Geo_AnlPla3_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla3_AngularDimensionID).Geometry, AngularDimension)
                    Geo_AnlPla3_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla3_AngularDimension), Geo_AnlPla3_AngleReference)
                End If
                Geo_AnlPla4_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla4_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla4_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla4_AngularDimension), Geo_AnlPla4_AngleReference)
                Geo_AnlPla5_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla5_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla5_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla5_AngularDimension), Geo_AnlPla5_AngleReference)
                Geo_AnlPla6_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla6_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla6_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla6_AngularDimension), Geo_AnlPla6_AngleReference)
                Geo_AnlPla7_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla7_AngularDimensionID).Geometry, AngularDimension)
                Geo_AnlPla7_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla7_AngularDimension), Geo_AnlPla7_AngleReference)
                If HasSidePlane Then
                    Geo_AnlPla8_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla8_AngularDimensionID).Geometry, AngularDimension)
                    Geo_AnlPla8_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla8_AngularDimension), Geo_AnlPla8_AngleReference)
                End If
                If HasExtraPlane Then
                    Geo_AnlPla9_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla9_AngularDimensionID).Geometry, AngularDimension)
                    Geo_AnlPla9_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla9_AngularDimension), Geo_AnlPla9_AngleReference)
                    Geo_AnlPla10_AngularDimension = TryCast(doc.Objects.Find(Geo_AnlPla10_AngularDimensionID).Geometry, AngularDimension)
                    Geo_AnlPla10_LineAngle = SingletonSlot069.GetValue(ObjectIdResolver.Resolve(Geo_AnlPla10_AngularDimension), Geo_AnlPla10_AngleReference)
                End If
            Catch ex As Exception
            End Try
        End If

        ' The extra arc radius is read from a radial dimension through the same SingletonSlot057
        ' holder used for the lengths.
        If DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).ShowExtraRadius = True Then
            Try
                Rep_ExtraArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_ExtraArcRadius_RadialDimensionID).Geometry, RadialDimension)
                Rep_ExtraArcRadius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_ExtraArcRadius_RadialDimension))
            Catch ex As Exception
            End Try
        End If

        ' Here each value read has its own inner Try, so a value that cannot be obtained keeps its
        ' old field and the next dimension is still tried. The Find and Geometry lines sit outside
        ' those inner Trys, so a missing object still ends the whole group through the outer
        ' Catch.
        If DocumentSettings.GetDocumentSettings(RhinoDoc.ActiveDoc).ShowArcRadius = True Then
            Try
                Rep_Arc1ArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc1ArcRadiusID).Geometry, RadialDimension)
                Try
                    Rep_Arc1ArcRadial_Radius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1ArcRadius_RadialDimension))
                Catch ex As Exception
                End Try
                Rep_Arc1ExaggerateArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc1ExaggerateArcRadiusID).Geometry, RadialDimension)
                Try
                    Rep_Arc1ExaggerateArcRadial_Radius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1ExaggerateArcRadius_RadialDimension))
                Catch ex As Exception
                End Try
                Rep_Arc1FittedArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc1FittedArcRadiusID).Geometry, RadialDimension)
                Try
                    Rep_Arc1FittedArcRadial_Radius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc1FittedArcRadius_RadialDimension))
                Catch ex As Exception
                End Try
                ' The two radial angles are read through SelfHolder512 rather than
                ' SingletonSlot057.
                Rep_Arc1RadialAngle_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc1RadialAngle_RadialDimensionID).Geometry, RadialDimension)
                Try
                    Rep_Arc1RadialAngle = SelfHolder512.GetValue(ObjectIdResolver.Resolve(Rep_Arc1RadialAngle_RadialDimension))
                Catch ex As Exception
                End Try
                Rep_Arc2RadialAngle_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc2RadialAngle_RadialDimensionID).Geometry, RadialDimension)
                Try
                    Rep_Arc2RadialAngle = SelfHolder512.GetValue(ObjectIdResolver.Resolve(Rep_Arc2RadialAngle_RadialDimension))
                Catch ex As Exception
                End Try
                If HasExtraArc Then
                    Rep_Arc2ArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc2ArcRadiusID).Geometry, RadialDimension)
                    Try
                        Rep_Arc2ArcRadial_Radius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(Rep_Arc2ArcRadius_RadialDimension))
                    Catch ex As Exception
                    End Try
                    Rep_Arc2ExaggerateArcRadius_RadialDimension = TryCast(doc.Objects.Find(Rep_Arc2ExaggerateArcRadiusID).Geometry, RadialDimension)
                    Try
                        ' The second arc's exaggerated radius is read through SelfHolder516,
                        ' unlike the first arc's, which uses SingletonSlot057.
                        Rep_Arc2ExaggerateArcRadial_Radius = SelfHolder516.GetValue(ObjectIdResolver.Resolve(Rep_Arc2ExaggerateArcRadius_RadialDimension))
                    Catch ex As Exception
                    End Try
                End If
                ' A value of -1 in either ExtraShow or ExtraLayer takes the radius from the
                ' dimension object. Otherwise the radius is looked up in a table built below and
                ' the dimension is not read.
                If ExtraShow = -1 Or ExtraLayer = -1 Then
                    ExtraArcRadial_RadialDimension = TryCast(doc.Objects.Find(ExtraArcRadial_RadialDimensionID).Geometry, RadialDimension)
                    Try
                        ExtraArcRadial_Radius = SingletonSlot057.GetValue(ObjectIdResolver.Resolve(ExtraArcRadial_RadialDimension))
                    Catch ex As Exception
                    End Try
                Else
                    ' Four parallel tables share the same shape: row i is selected by ExtraLayer
                    ' and column j by ExtraShow. Each value is rounded to one decimal with
                    ' Math.Round, which rounds midpoints to even by default.
                    Dim Horizontal As New List(Of List(Of Double)), HorizontalOffset As New List(Of List(Of Double))
                    Dim Vertical As New List(Of List(Of Double)), VerticalOffset As New List(Of List(Of Double))
                    Dim LocalRad, LocalRadOff, LocalX, LocalY As Double
                    Dim i As Integer = 0
                    ' Do ... Loop While tests after the body, so rows run for i from 0 to
                    ' DataTables integer 59 inclusive and at least one row is built even when that
                    ' limit is negative. Columns likewise run for j from 0 to integer 8.
                    Do
                        Dim H As New List(Of Double), H_O As New List(Of Double), V As New List(Of Double), V_O As New List(Of Double)
                        Dim j As Integer = 0
                        Do
                            ' The horizontal value depends only on the row, so every column of a
                            ' row holds the same number.
                            Dim ValueH As Double = DataTables.GetDouble(122) + DataTables.GetDouble(123) * i
                            H.Add(Math.Round(ValueH, 1))
                            Dim ValueHO As Double
                            If j = 0 Then
                                ValueHO = DataTables.GetDouble(124) + DataTables.GetDouble(125) * i
                            Else
                                ' Later offsets add entry 126 to the previous rounded offset, so
                                ' rounding compounds along the row. At row 2, column 3, the offset
                                ' is the rounded value of entry 124 plus 2 times entry 125, then
                                ' entry 126 added three times with a rounding after each.
                                ValueHO = H_O(j - 1) + DataTables.GetDouble(126)
                            End If
                            H_O.Add(Math.Round(ValueHO, 1))
                            ' V and V_O use this column's unrounded ValueHO, not the stored
                            ' rounded offset.
                            Dim ValueV As Double = ValueHO / DataTables.GetDouble(58) * DataTables.GetDouble(127)
                            V.Add(Math.Round(ValueV, 1))
                            Dim ValueVO As Double = ValueHO + DataTables.GetDouble(128)
                            V_O.Add(Math.Round(ValueVO, 1))
                            j += 1
                        Loop While j <= DataTables.GetInt(8)
                        Horizontal.Add(H)
                        HorizontalOffset.Add(H_O)
                        Vertical.Add(V)
                        VerticalOffset.Add(V_O)
                        i += 1
                    Loop While i <= DataTables.GetInt(59)
                    ' An ExtraLayer past the last row, an ExtraShow past the last column, or a
                    ' negative value other than -1 makes the List indexer throw. The outer Catch
                    ' then leaves the percentage fields and ExtraArcRadial_Radius unchanged.
                    LocalRad = Horizontal(ExtraLayer)(ExtraShow)
                    LocalRadOff = HorizontalOffset(ExtraLayer)(ExtraShow)
                    LocalX = Vertical(ExtraLayer)(ExtraShow)
                    LocalY = VerticalOffset(ExtraLayer)(ExtraShow)
                    ' Each percentage is a stored parameter divided by its table value. The
                    ' operands are Double, so a table value of zero gives Infinity or NaN rather
                    ' than an exception. The swing percentage divides by the vertical offset,
                    ' LocalY.
                    Ext_Radius_Percent = Ext_Radius_Param / LocalRad
                    Ext_RadiusOffset_Percent = Ext_RadiusOffset_Param / LocalRadOff
                    Ext_Swing_Resize_Percent = Ext_Swing_ResizeParam / LocalY
                    ' In this branch the radius comes from the table, not from
                    ' ExtraArcRadial_RadialDimension.
                    ExtraArcRadial_Radius = LocalRad
                End If
            Catch ex As Exception
            End Try
        End If
    End Function
#End Region
End Class
