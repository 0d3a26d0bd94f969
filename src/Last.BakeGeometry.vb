' Two routines that act on the shared state of the Last class. BakeGeometry adds the class's
' stored curves to the Rhino document, each with attributes taken from the DocumentSettings for
' the active model unit system, and keeps the returned object ids in class fields. Flags such as
' bo, Confirm, the footrest type, Pc_Name and the sketch fields decide which curves are added.
' UpdateDimensions shifts stored heights and levels by the given offsets. It then samples a
' two-point guide curve at the arc-length positions where section planes cross ProfileCurve, and
' adds those samples to the Upper/Lower Y fields and, optionally, to the tilt fields.
Imports System.Drawing.Text
Imports System.Windows.Forms.AxHost
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Public Class Last

    ''' <summary>
    ''' Each AddCurve call stores the new object's id in a field, so a field that is assigned more
    ''' than once keeps only the id of its last add. When bo is False and Confirm is False, the
    ''' method returns partway through and the last group of curves is never added.
    ''' </summary>
    Friend Sub BakeGeometry(ByVal doc As RhinoDoc, ByVal bo As Boolean) '----; 랜더용 구성 커브 생성

        Dim dic As DocumentSettings

        ' Settings come from RhinoDoc.ActiveDoc's unit system rather than from the doc argument,
        ' so the two are expected to be the same document.
        dic = GetStorageDocumentSettings(RhinoDoc.ActiveDoc.ModelUnitSystem)


        Dim Sketch_Dis_Change As Boolean = ModelSpace_Dis_Change(RhinoDoc.ActiveDoc.ModelUnitSystem)


        ' Pass 0 adds the sketch base, either the single stored Last_Sketch_Base or every curve in
        ' Sketch_Base. Pass 1 adds Last_Sketch_Base again only when bo is True. For example, with
        ' three curves in Sketch_Base and bo True, four objects are added.
        For i = 0 To 1

            If i = 0 Then
                If Sketch_Base Is Nothing Then


                    lcc = doc.Objects.AddCurve(Last_Sketch_Base, dic.Ep)
                Else
                    ' lcc is overwritten on each iteration, so it ends with the id of the last
                    ' curve in Sketch_Base.
                    For Each c In Sketch_Base

                        lcc = doc.Objects.AddCurve(c, dic.Ep)

                    Next
                End If
            Else
                If bo = True Then
                    lcc = doc.Objects.AddCurve(Last_Sketch_Base, dic.Ep)

                End If

            End If

        Next



        ' When no live cr_text curve exists, the stored Last_cr_text is added in its place, so lct
        ' is always set.
        If cr_text Is Nothing Then
            lct = doc.Objects.AddCurve(Last_cr_text, dic.Ec)
        Else
            lct = doc.Objects.AddCurve(cr_text, dic.Ec)
        End If

        If _text Is Nothing Then

        Else
            ' _text is added only when ModelSpace_Dis_Change reports False for the current unit
            ' system; otherwise lcd is left unchanged.
            If ModelSpace_Dis_Change(RhinoDoc.ActiveDoc.ModelUnitSystem) = False Then

                lcd = doc.Objects.AddCurve(_text, dic.Eh)

            End If
        End If


        NewOff = Last_off

        dic = GetStorageDocumentSettings(RhinoDoc.ActiveDoc.ModelUnitSystem)

        Rear_S_guide = doc.Objects.AddCurve(Last_Rear_S_Guid, dic.Ed)
        ' The loop bound comes from Chair_Tri_Str_G, but the loop indexes lst and Last_lst, so
        ' both must hold at least that many entries or the index throws.
        For i = 0 To Chair_Tri_Str_G.Count() - 1
            lst(i).Chair_Tri_Str_G = doc.Objects.AddCurve(Last_lst(i).Chair_Tri_Str_G, dic.Eg)
        Next

        If Sketch_Rear Is Nothing Then

        Else
            Rear_back = doc.Objects.AddCurve(Last_Rear_back, dic.Ee)
        End If

        If Sketch_Seat Is Nothing Then


        Else

            Seat_back = doc.Objects.AddCurve(Last_Seat_back, dic.Ef)
        End If

        Lgc = doc.Objects.AddCurve(Last_Lgc, dic.index3df)



        If Sketch_Front Is Nothing Then

        Else

            ' The front back curve is added only while Confirm is False, even when a front sketch
            ' exists.
            If Confirm = False Then
                Front_back = doc.Objects.AddCurve(Last_Front_back, dic.Ei)

            End If

        End If


        ''2020_07_15 Footrest Type 수정

        If rf_type(Con_index) = 5 And Footrest_New_index = False Then



        Else


            ' The rest curve is skipped only for footrest type 5 without Footrest_New_index. VB's
            ' And evaluates both sides, so rf_type(Con_index) is always read and Con_index must be
            ' in range. The same test gates the later rest curves and is inverted for the
            ' shadow-back curves.
            Rest_back = doc.Objects.AddCurve(Last_Rest_back, dic.Ei)
        End If

        Lrc = doc.Objects.AddCurve(Last_Lrc, dic.index3dh)

        ' Like the cr_text case, this falls back to the stored Last_Lrc_text when rc_text is
        ' Nothing.
        If rc_text Is Nothing Then
            Lrc_text = doc.Objects.AddCurve(Last_Lrc_text, dic.Ei)
        Else
            Lrc_text = doc.Objects.AddCurve(rc_text, dic.Ei)
        End If


        ' The mirror base is added only when the stored flag Last_modify_mirror_yn is set, not
        ' from any live state.
        If Last_modify_mirror_yn = True Then

            Modify_Mirror_Base = doc.Objects.AddCurve(Last_Modify_Mirror_Base_Crv, dic.Ei)

        End If

        ' stlId and str are skipped entirely when Ac_Script_Kind is 2 and the script name starts
        ' with SF0. Otherwise they come from the stored Last_stl/Last_str when Sd_text is Nothing.
        If Sd_text Is Nothing Then

            If Ac_Script_Kind = 2 Then
                If Ac_Script_Name_New.StartsWith("SF0") = True Then

                Else
                    stlId = doc.Objects.AddCurve(Last_stl, dic.Ei)
                    str = doc.Objects.AddCurve(Last_str, dic.Ei)

                End If
            Else
                stlId = doc.Objects.AddCurve(Last_stl, dic.Ei)
                str = doc.Objects.AddCurve(Last_str, dic.Ei)

            End If

        Else

            ' VB identifiers are case-insensitive, so sd_text is the same field as Sd_text. Both
            ' stlId and str become separate objects built from that one curve.
            If Ac_Script_Kind = 2 Then
                If Ac_Script_Name_New.StartsWith("SF0") = True Then


                Else
                    stlId = doc.Objects.AddCurve(sd_text, dic.Ei)
                    str = doc.Objects.AddCurve(sd_text, dic.Ei)

                End If
            Else

                stlId = doc.Objects.AddCurve(sd_text, dic.Ei)
                str = doc.Objects.AddCurve(sd_text, dic.Ei)

            End If
        End If

        ' The second left/right pair is added only when rz is non-zero and add_chstr is False.
        If rz = 0 Then


        Else

            If add_chstr = True Then

            Else

                stl_2 = doc.Objects.AddCurve(Last_stl_2, dic.Ei)
                str_2 = doc.Objects.AddCurve(Last_Str_2, dic.Ei)


            End If

        End If


        Ldh = doc.Objects.AddCurve(Last_Ldh, dic.index3g)
        Rdh = doc.Objects.AddCurve(Last_Rdh, dic.index3g)


        If Sketch_Upper Is Nothing Then

        Else

            Upper_h = doc.Objects.AddCurve(Last_Upper_h, dic.Ee)

        End If

        Hinge_h = doc.Objects.AddCurve(Last_Hinge_h, dic.Ef)


        If Rear_thick_merge = True Then

            Rear_up_line = doc.Objects.AddCurve(Last_Rear_up_line, dic.Ej)

        End If



        If rf_type(Con_index) = 5 And Footrest_New_index = False Then

        Else

            Rest_up_line = doc.Objects.AddCurve(Last_Rest_up_line, dic.Ee)

        End If


        ' Only the PN000 case with Stool_Con_Index 1 uses the Ei/index3f attributes for the stool
        ' points. Every other case uses ic/id.
        If Pc_Name = "PN000" Then

            If Stool_Con_Index = 1 Then


                '--------------------- 스툴겸용 일시 스툴 그릴 좌표 추출
                Lsp1 = doc.Objects.AddCurve(Last_Lsp1, dic.Ei)
                Lsp2 = doc.Objects.AddCurve(Last_Lsp2, dic.index3f)

            Else
                Lsp1 = doc.Objects.AddCurve(Last_Lsp1, dic.ic)
                Lsp2 = doc.Objects.AddCurve(Last_Lsp2, dic.id)

            End If
            ''---------------------

        Else
            Lsp1 = doc.Objects.AddCurve(Last_Lsp1, dic.ic)
            Lsp2 = doc.Objects.AddCurve(Last_Lsp2, dic.id)


        End If


        Rear_lower = doc.Objects.AddCurve(Last_Rear_lower, dic.Ed)


        Seat_upper = doc.Objects.AddCurve(Last_Seat_upper, dic.Ec)


        If rf_type(Con_index) = 5 And Footrest_New_index = False Then

        Else
            Rest_lower = doc.Objects.AddCurve(Last_Rest_lower, dic.Ec)
            LD = doc.Objects.AddCurve(Last_LD, dic.re)
        End If


        Rear_rap_l = doc.Objects.AddCurve(Last_Rear_rap_l, dic.Ei)
        Seat_rap = doc.Objects.AddCurve(Last_Seat_rap, dic.Ei)

        If rf_type(Con_index) = 5 And Footrest_New_index = False Then


        Else
            Rest_rap = doc.Objects.AddCurve(Last_Rest_rap, dic.ig)

        End If


        '------------------------------------
        '아래부분


        If Sketch_Rear Is Nothing Then
            ' Rear_back_D is added on both branches. Only a rear sketch adds the guide and, for
            ' footrest type 5 without the new index, the shadow back.
            Rear_back_D = doc.Objects.AddCurve(Last_Rear_back_D, dic.Ec)

        Else

            Rear_back_D = doc.Objects.AddCurve(Last_Rear_back_D, dic.Ec)
            If rf_type(Con_index) = 5 And Footrest_New_index = False Then
                Rear_S_back_D = doc.Objects.AddCurve(Last_Rear_S_back_D, dic.index3g)
            End If

            Rear_S_guide = doc.Objects.AddCurve(Last_Rear_S_Guid, dic.Ed)

        End If

        ' The same PN000/stool split as for Lsp1/Lsp2: the stool case uses Ei, and all others use
        ' index3d.
        If Pc_Name = "PN000" Then

            If Stool_Con_Index = 1 Then


                '--------------------- 스툴겸용 일시 스툴 그릴 좌표 추출

                Lst_gc = doc.Objects.AddCurve(Last_Lst_gc, dic.Ei)

            Else
                Lst_gc = doc.Objects.AddCurve(Last_Lst_gc, dic.index3d)

            End If
            ''---------------------


        Else
            Lst_gc = doc.Objects.AddCurve(Last_Lst_gc, dic.index3d)
        End If

        Lst_gc_R = doc.Objects.AddCurve(Last_Lst_gc_R, dic.index3d)

        '----------------------------------------------

        If Sketch_Rear Is Nothing Or Rear_plus = True Then

        Else
            ' For PN019 with interlocking type 2, Rear_back is added again when a rear sketch
            ' exists and Rear_plus is False. Because Or does not short-circuit, Rear_plus is
            ' always read.
            If Pc_Name = "PN019" Then

                If type_Interlocking = 2 Then

                    Rear_back = doc.Objects.AddCurve(Last_Rear_back, dic.Ei) '2020_05_20 (추가)
                End If

            End If
        End If


        ' Without a seat sketch, the shadow back and screen line are always added. With a sketch,
        ' the shadow back needs footrest type 5 without the new index.
        If Sketch_Seat Is Nothing Then


            Seat_back_D = doc.Objects.AddCurve(Last_Seat_back_D, dic.Ec)
            Seat_S_back_D = doc.Objects.AddCurve(Last_Seat_S_back_D, dic.index3g)

            S_Screen_Line = doc.Objects.AddCurve(Last_S_Screen_Line, dic.index3g)

        Else

            Seat_back_D = doc.Objects.AddCurve(Last_Seat_back_D, dic.Ec)

            If rf_type(Con_index) = 5 And Footrest_New_index = False Then
                Seat_S_back_D = doc.Objects.AddCurve(Last_Seat_S_back_D, dic.index3g)
            End If

            S_Screen_Line = doc.Objects.AddCurve(Last_S_Screen_Line, dic.index3g)

        End If


        If Sketch_Seat Is Nothing Then


        Else

            Seat_back = doc.Objects.AddCurve(Last_Seat_back, dic.Ef)
        End If


        Seat_back_D = doc.Objects.AddCurve(Last_Seat_back_D, dic.Ec)


        ' Confirm overrides a False bo: only bo False combined with Confirm False stops here and
        ' skips every curve below.
        If bo = False Then ''단차 바뀌는 경우

            If Confirm = False Then

                Return
            End If

        End If

        Lsl = doc.Objects.AddCurve(Last_Lsl, dic.index3e)
        Lslg = doc.Objects.AddCurve(Last_Lslg, dic.index3f)

        '-----------

        Lsrc = doc.Objects.AddCurve(Last_Lsrc, dic.ij)

        Lsrg = doc.Objects.AddCurve(Last_Lsrg, dic.index3g)

        Ls_arm = doc.Objects.AddCurve(Last_Ls_arm, dic.index3h)


        ' This PN019 interlocking block does not depend on Sketch_Rear, so Rear_back can be added
        ' here even when the earlier test skipped it.
        If Pc_Name = "PN019" Then

            If type_Interlocking = 2 Then

                Rear_back = doc.Objects.AddCurve(Last_Rear_back, dic.Ei)

                NLr_support_line_1 = doc.Objects.AddCurve(Last_NLr_support_line_1, dic.ie)

                NLr_cushion_h = doc.Objects.AddCurve(Last_NLr_cushion_h, dic.Ef)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Changes only class fields and adds nothing to the document. Every section plane must cross
    ''' ProfileCurve, and every vertical probe line must cross the guide curve; otherwise indexing
    ''' the first intersection fails.
    ''' </summary>
    Friend Sub UpdateDimensions(ByVal topOffset As Double, ByVal widthOffset As Double, ByVal baseOffset As Double, ByVal lengthOffset As Double, ByVal middleOffset As Double, ByVal depthOffset As Double, ByVal adjustAngles As Boolean)

        ' Base height and base level both move by baseOffset, and top height and level by
        ' topOffset, so each height/level pair stays in step.
        MidHeight = MidHeight + middleOffset
        BaseHeight = BaseHeight + baseOffset
        BaseLevel = BaseLevel + baseOffset
        TopHeight = TopHeight + topOffset
        ' The blend values move by a weighted mix of topOffset and middleOffset, with BlendRatio
        ' as the weight over the scale GetDouble(0). When BlendRatio equals that scale, only
        ' topOffset applies; when BlendRatio is 0, only middleOffset applies.
        BlendHeight = BlendHeight + topOffset * BlendRatio / NumericConstants.GetDouble(0) + middleOffset * (NumericConstants.GetDouble(0) - BlendRatio) / NumericConstants.GetDouble(0)
        TopLevel = TopLevel + topOffset
        BlendLevel = BlendLevel + topOffset * BlendRatio / NumericConstants.GetDouble(0) + middleOffset * (NumericConstants.GetDouble(0) - BlendRatio) / NumericConstants.GetDouble(0)

        ' Each point is the first intersection of ProfileCurve with a girth or section plane,
        ' found within the tolerance GetDouble(16).
        Dim sectionPt1 As Point3d = Intersection.CurvePlane(ProfileCurve, BallGirthLocalPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt2 As Point3d = Intersection.CurvePlane(ProfileCurve, LongHeelGirthPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt3 As Point3d = Intersection.CurvePlane(ProfileCurve, ShortHeelGirthPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt4 As Point3d = Intersection.CurvePlane(ProfileCurve, ArchLocalPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt5 As Point3d = Intersection.CurvePlane(ProfileCurve, InstepGirthLocalPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt6 As Point3d = Intersection.CurvePlane(ProfileCurve, WaistGirthLocalPlane, NumericConstants.GetDouble(16))(0).PointA
        Dim sectionPt7 As Point3d = Intersection.CurvePlane(ProfileCurve, SectionPlane7, NumericConstants.GetDouble(16))(0).PointA

        Dim guidePts(1) As Point3d
        ' The guide rises in Y from baseOffset at its first point to topOffset at X = GuideWidth.
        ' Reading its Y at a given X therefore gives the offset to apply at that distance along
        ' the profile.
        guidePts(0) = New Point3d(NumericConstants.GetDouble(13), baseOffset, NumericConstants.GetDouble(13))
        guidePts(1) = New Point3d(GuideWidth, topOffset, NumericConstants.GetDouble(13))
        Dim guideCurve As Curve = Curve.CreateInterpolatedCurve(guidePts, 3, CurveKnotStyle.Uniform, Vector3d.Unset, Vector3d.Unset)

        Dim startParam As Double
        ' startParam is the parameter at the profile's start, so each Trim from startParam
        ' measures arc length from the start up to a section point.
        ProfileCurve.ClosestPoint(ProfileCurve.PointAtStart, startParam)
        Dim param As Double
        ProfileCurve.ClosestPoint(sectionPt1, param)
        Dim param3 As Double
        ProfileCurve.ClosestPoint(sectionPt3, param3)
        Dim length3 As Double = ProfileCurve.Trim(startParam, param3).GetLength()
        Dim length1 As Double = ProfileCurve.Trim(startParam, param).GetLength()

        ' A vertical probe at X = length1, spanning Y from GetDouble(43) to GetDouble(29), hits
        ' the guide where its Y is the offset for that section. For a straight guide, a section
        ' halfway along the guide's X span gets the Y halfway between baseOffset and topOffset.
        Dim line1 As New Line(New Point3d(length1, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length1, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        Dim hit As Point3d = Intersection.CurveCurve(line1.ToNurbsCurve(), guideCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16))(0).PointA
        Dim y1 As Double = hit.Y

        ' param is reused for each section in turn. The arch, waist, seventh and long-heel
        ' sections produce y2, y3, y4 and y5.
        ProfileCurve.ClosestPoint(sectionPt4, param)
        Dim length4 As Double = ProfileCurve.Trim(startParam, param).GetLength()
        Dim line4 As New Line(New Point3d(length4, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length4, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        hit = Intersection.CurveCurve(line4.ToNurbsCurve(), guideCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16))(0).PointA
        Dim y2 As Double = hit.Y

        ProfileCurve.ClosestPoint(sectionPt6, param)
        Dim length6 As Double = ProfileCurve.Trim(startParam, param).GetLength()
        Dim line6 As New Line(New Point3d(length6, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length6, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        hit = Intersection.CurveCurve(line6.ToNurbsCurve(), guideCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16))(0).PointA
        Dim y3 As Double = hit.Y

        ProfileCurve.ClosestPoint(sectionPt7, param)
        Dim length7 As Double = ProfileCurve.Trim(startParam, param).GetLength()
        Dim line7 As New Line(New Point3d(length7, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length7, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        hit = Intersection.CurveCurve(line7.ToNurbsCurve(), guideCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16))(0).PointA
        Dim y4 As Double = hit.Y

        ProfileCurve.ClosestPoint(sectionPt2, param)
        Dim length2 As Double = ProfileCurve.Trim(startParam, param).GetLength()
        Dim line2 As New Line(New Point3d(length2, NumericConstants.GetDouble(43), NumericConstants.GetDouble(13)), New Point3d(length2, NumericConstants.GetDouble(29), NumericConstants.GetDouble(13)))
        hit = Intersection.CurveCurve(line2.ToNurbsCurve(), guideCurve, NumericConstants.GetDouble(16), NumericConstants.GetDouble(16))(0).PointA
        Dim y5 As Double = hit.Y

        ' The same sample is added to both the upper and lower value of each pair, so the distance
        ' between them is unchanged.
        UpperY1 = UpperY1 + y1
        UpperY2 = UpperY2 + y2
        UpperY3 = UpperY3 + y3
        UpperY4 = UpperY4 + y4
        LowerY1 = LowerY1 + y1
        LowerY2 = LowerY2 + y2
        LowerY3 = LowerY3 + y3
        LowerY4 = LowerY4 + y4

        ' restAngle is derived from the front/back angle difference measured from GetDouble(48),
        ' and it scales the front-tilt change.
        Dim restAngle As Double = NumericConstants.GetDouble(48) - (FrontAngle - BackAngle)
        If adjustAngles Then FrontTilt = FrontTilt + y2 / AngleFactor(restAngle) * NumericConstants.GetDouble(1)
        Dim seatRest As Double = NumericConstants.GetDouble(48) - SeatAngle
        ' The seat tilt follows topOffset rather than a sampled value, using the same angle
        ' expression as seatRest.
        If adjustAngles Then SeatTilt = SeatTilt + topOffset / AngleFactor(NumericConstants.GetDouble(48) - SeatAngle) * NumericConstants.GetDouble(1)
        ' If both UseSeatAngle and UseBackAngle are True, RearTilt receives both increments.
        If adjustAngles And UseSeatAngle Then RearTilt = RearTilt + y1 / AngleFactor((restAngle + seatRest) / NumericConstants.GetDouble(1)) * NumericConstants.GetDouble(1)
        If adjustAngles And UseBackAngle Then RearTilt = RearTilt + y1 / AngleFactor((restAngle + BackAngle) / NumericConstants.GetDouble(1)) * NumericConstants.GetDouble(1)
        ' CurveTilt is updated from the long-heel sample y5 even when adjustAngles is False, and,
        ' unlike the other tilts, it is not multiplied by GetDouble(1).
        CurveTilt = CurveTilt + y5 / AngleFactor((seatRest * NumericConstants.GetDouble(1) + restAngle) / NumericConstants.GetDouble(58))

    End Sub



End Class
