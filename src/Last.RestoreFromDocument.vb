' Re-applies one transform to all of the object's stored geometry, but only after
' EvaluateAndRestorePreviousConstruction has succeeded against the Rhino document. The transform
' comes from ConstructionStage.GetTransform applied to the result of SeparateObjectByLayer. Each
' reference plane is copied, transformed and rebuilt with one axis unitized, and each single point
' goes through VBSUtil.Point3dAdd. Reflection then walks the public properties and transforms any
' curve, curve list, surface, Brep or dimension it finds. Each transformed value is written back
' by name.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.FileIO

Partial Public Class Last


    ''' <summary>
    ''' Transform the referenced geometry to the last object.
    ''' This function is also used to restore the state of last object.
    ''' </summary>
    Friend Function RestoreFromDocument(ByVal rh_doc As RhinoDoc) As Boolean


        ' Everything below runs only when the previous construction is evaluated and restored;
        ' otherwise nothing is moved, yet the function still reaches the final Return True.
        If EvaluateAndRestorePreviousConstruction(rh_doc) Then

            ' The transform is computed once and shared by every plane, point and property below,
            ' so all parts move by exactly the same transform.
            Dim objTransform As Transform = ConstructionStage.GetTransform(SeparateObjectByLayer())

            Dim myPlane As Plane
            Dim normal As Vector3d

            ' Plane is a value type, so New Plane(Pt0) transforms a copy; the stored plane is then
            ' rebuilt from the transformed origin and Y axis with the X axis unitized first, e.g.
            ' an X axis transformed to (2,0,0) is passed in as (1,0,0).
            myPlane = New Plane(Pt0)
            myPlane.Transform(objTransform)
            normal = myPlane.XAxis
            normal.Unitize()
            Pt0 = New Plane(myPlane.Origin, normal, myPlane.YAxis)

            ' The same copy, transform and rebuild pattern repeats for each plane; here the
            ' transformed copy is also left in _L, so both _L and PtL end up holding the moved
            ' plane.
            _L = New Plane(PtL)
            _L.Transform(objTransform)
            normal = _L.XAxis
            normal.Unitize()
            PtL = New Plane(_L.Origin, normal, _L.YAxis)

            _H = New Plane(PtH)
            _H.Transform(objTransform)
            normal = _H.XAxis
            normal.Unitize()
            PtH = New Plane(_H.Origin, normal, _H.YAxis)

            _B = New Plane(PtB)
            _B.Transform(objTransform)
            normal = _B.XAxis
            normal.Unitize()
            PtB = New Plane(_B.Origin, normal, _B.YAxis)

            _G = New Plane(PtG)
            _G.Transform(objTransform)
            ' Unlike the other planes, this one unitizes the transformed Y axis and passes the
            ' transformed X axis through unchanged.
            normal = _G.YAxis
            normal.Unitize()
            PtG = New Plane(_G.Origin, _G.XAxis, normal)

            _IL = New Plane(PtIL)
            _IL.Transform(objTransform)
            normal = _IL.XAxis
            normal.Unitize()
            PtIL = New Plane(_IL.Origin, normal, _IL.YAxis)

            'ระยะย่อย
            _IH = New Plane(PtIH)
            _IH.Transform(objTransform)
            normal = _IH.XAxis
            normal.Unitize()
            PtIH = New Plane(_IH.Origin, normal, _IH.YAxis)

            'แขนยื่น
            _OL = New Plane(PtOL)
            _OL.Transform(objTransform)
            normal = _OL.XAxis
            normal.Unitize()
            PtOL = New Plane(_OL.Origin, normal, _OL.YAxis)

            _OH = New Plane(PtOH)
            _OH.Transform(objTransform)
            normal = _OH.XAxis
            normal.Unitize()
            PtOH = New Plane(_OH.Origin, normal, _OH.YAxis)

            _DL = New Plane(PtDL)
            _DL.Transform(objTransform)
            normal = _DL.XAxis
            normal.Unitize()
            PtDL = New Plane(_DL.Origin, normal, _DL.YAxis)

            _DH = New Plane(PtDH)
            _DH.Transform(objTransform)
            normal = _DH.XAxis
            normal.Unitize()
            PtDH = New Plane(_DH.Origin, normal, _DH.YAxis)

            _ZL = New Plane(PtZL)
            _ZL.Transform(objTransform)
            normal = _ZL.XAxis
            normal.Unitize()
            PtZL = New Plane(_ZL.Origin, normal, _ZL.YAxis)


            _LH = New Plane(PtLH)
            _LH.Transform(objTransform)
            normal = _LH.XAxis
            normal.Unitize()
            PtLH = New Plane(_LH.Origin, normal, _LH.YAxis)

            _RS3 = New Plane(PtRS3)
            _RS3.Transform(objTransform)
            normal = _RS3.XAxis
            normal.Unitize()
            PtRS3 = New Plane(_RS3.Origin, normal, _RS3.YAxis)

            _Belt = New Plane(PtBelt)
            _Belt.Transform(objTransform)
            normal = _Belt.XAxis
            normal.Unitize()
            PtBelt = New Plane(_Belt.Origin, normal, _Belt.YAxis)

            _OD = New Plane(PtOD)
            _OD.Transform(objTransform)
            normal = _OD.XAxis
            normal.Unitize()
            PtOD = New Plane(_OD.Origin, normal, _OD.YAxis)

            _Cutter = New Plane(PtCutter)
            _Cutter.Transform(objTransform)
            normal = _Cutter.XAxis
            normal.Unitize()
            PtCutter = New Plane(_Cutter.Origin, normal, _Cutter.YAxis)


            ' Each point is handed, with the transform and VectorTransform.Transform, to
            ' VBSUtil.Point3dAdd, and the returned value replaces the stored point; the call
            ' repeats for every point through PtC.
            Me.Pt1 = VBSUtil.Point3dAdd(Me.Pt1, objTransform, VectorTransform.Transform)

            Me.Pt2 = VBSUtil.Point3dAdd(Me.Pt2, objTransform, VectorTransform.Transform)

            Me.Pt3 = VBSUtil.Point3dAdd(Me.Pt3, objTransform, VectorTransform.Transform)

            Me.Pt4 = VBSUtil.Point3dAdd(Me.Pt4, objTransform, VectorTransform.Transform)

            Me.Pt5 = VBSUtil.Point3dAdd(Me.Pt5, objTransform, VectorTransform.Transform)

            Me.Pt6 = VBSUtil.Point3dAdd(Me.Pt6, objTransform, VectorTransform.Transform)

            Me.Pt7 = VBSUtil.Point3dAdd(Me.Pt7, objTransform, VectorTransform.Transform)
            Me.Pt8 = VBSUtil.Point3dAdd(Me.Pt8, objTransform, VectorTransform.Transform)
            Me.Pt9 = VBSUtil.Point3dAdd(Me.Pt9, objTransform, VectorTransform.Transform)
            Me.Pt10 = VBSUtil.Point3dAdd(Me.Pt10, objTransform, VectorTransform.Transform)
            Me.Pt11 = VBSUtil.Point3dAdd(Me.Pt11, objTransform, VectorTransform.Transform)
            Me.Pt12 = VBSUtil.Point3dAdd(Me.Pt12, objTransform, VectorTransform.Transform)
            Me.PtA = VBSUtil.Point3dAdd(Me.PtA, objTransform, VectorTransform.Transform)
            Me.PtB1 = VBSUtil.Point3dAdd(Me.PtB1, objTransform, VectorTransform.Transform)
            Me.PtC = VBSUtil.Point3dAdd(Me.PtC, objTransform, VectorTransform.Transform)

            ' GetProperties returns the public properties of the runtime type, so a new public
            ' property of one of the types tested below is transformed here with no extra code;
            ' properties of any other type are read but left untouched.
            Dim parameterInfos() As System.Reflection.PropertyInfo = Me.GetType().GetProperties()
            For Each prop As System.Reflection.PropertyInfo In parameterInfos
                ' The value is read by name through late binding; a Nothing value fails every
                ' TryCast below and is skipped.
                Dim geometryObject As Object = CallByName(Me, prop.Name, CallType.Get)

                Dim crv As NurbsCurve = TryCast(geometryObject, NurbsCurve)
                ' Each type is tested with its own If rather than ElseIf, but these types are
                ' unrelated, so a value matches at most one test and is transformed only once.
                If crv IsNot Nothing Then
                    crv.Transform(objTransform)
                    ' The curve was transformed in place, and the same instance is then assigned
                    ' back through the property by name.
                    CallByName(Me, prop.Name, CallType.Set, crv)
                End If

                Dim crvs As List(Of NurbsCurve) = TryCast(geometryObject, List(Of NurbsCurve))
                If crvs IsNot Nothing Then
                    ' Every curve in the list is transformed in place before the same list
                    ' instance is assigned back; an empty list is simply reassigned.
                    For Each c As NurbsCurve In crvs
                        c.Transform(objTransform)
                    Next

                    CallByName(Me, prop.Name, CallType.Set, crvs)
                End If

                Dim srf As NurbsSurface = TryCast(geometryObject, NurbsSurface)
                If srf IsNot Nothing Then
                    srf.Transform(objTransform)

                    CallByName(Me, prop.Name, CallType.Set, srf)
                End If

                Dim brepGeometry As Brep = TryCast(geometryObject, Brep)
                If brepGeometry IsNot Nothing Then
                    brepGeometry.Transform(objTransform)

                    CallByName(Me, prop.Name, CallType.Set, brepGeometry)
                End If

                'Transform LinearDimension
                Dim LinearDimMentNotes As LinearDimension = TryCast(geometryObject, LinearDimension)
                ' Linear, radial and angular dimensions get the same in-place transform and
                ' write-back as the geometry above.
                If LinearDimMentNotes IsNot Nothing Then
                    LinearDimMentNotes.Transform(objTransform)
                    CallByName(Me, prop.Name, CallType.Set, LinearDimMentNotes)
                End If

                'Transform RadialDimension
                Dim RadialDimMentNotes As RadialDimension = TryCast(geometryObject, RadialDimension)
                If RadialDimMentNotes IsNot Nothing Then
                    RadialDimMentNotes.Transform(objTransform)
                    CallByName(Me, prop.Name, CallType.Set, RadialDimMentNotes)
                End If

                'Transform AngularDimension
                Dim AngularDimMentNotes As AngularDimension = TryCast(geometryObject, AngularDimension)
                If AngularDimMentNotes IsNot Nothing Then
                    AngularDimMentNotes.Transform(objTransform)
                    CallByName(Me, prop.Name, CallType.Set, AngularDimMentNotes)
                End If

            Next

        End If
        ' True is returned on both paths, including when EvaluateAndRestorePreviousConstruction
        ' returns False and no geometry was moved.
        Return True
    End Function
End Class
