' Adds the stored geometry of one of four sections, A to D, to a Rhino document, with one method
' per section following the same sequence. Each method reads its options from the settings and
' base object selected by DBN.Current and adds the section's curves. When its Boolean argument is
' False it goes on to add reference and offset curves, mark the section as current, and add boxes,
' meshes and, for A and B, a surface. Each new object's id is written to a matching field so the
' object can be found later, and the geometry comes from fields that must be filled before these
' methods run.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Partial Class Last

    ''' <summary>
    ''' Adds section A's curves to document a, and when b is True adds only those curves and skips
    ''' every later step.
    ''' </summary>
    Friend Sub AddCurvesWithAttributes(a As RhinoDoc, b As Boolean)
        Dim e As DocumentSettings = GetDocumentSettings(DBN.Current)
        ' In curve-list mode a non-null CurvesA is preferred over the single CurveA, and outside
        ' that mode CurveA is the curve added.
        Dim l As Boolean = GetDocumentSettings(DBN.Current).UseCurveList = True
        If l Then
            If CurvesA IsNot Nothing Then
                ' Each curve becomes its own object, but CurveAId is overwritten on every pass, so
                ' with three curves it ends holding the third curve's id; an empty list adds
                ' nothing and leaves CurveAId unchanged.
                For Each crv As NurbsCurve In CurvesA
                    CurveAId = a.Objects.AddCurve(crv, GetDocumentSettings(DBN.Current).CurveAttributes)
                Next
            Else
                CurveAId = a.Objects.AddCurve(CurveA, GetDocumentSettings(DBN.Current).CurveAttributes)
            End If
        Else
            CurveAId = a.Objects.AddCurve(CurveA, GetDocumentSettings(DBN.Current).CurveAttributes)
        End If
        ' The early return keeps a curves-only call from changing CurrentSection or any Id field
        ' other than the curve's.
        If b Then Return
        ' The reference is converted with ToNurbsCurve before adding and gets ReferenceAttributes
        ' instead of CurveAttributes, so it can be styled apart from the section curves.
        If BaseObject(DBN.Current).ReferenceA IsNot Nothing Then BaseObject(DBN.Current).ReferenceAId = a.Objects.AddCurve(BaseObject(DBN.Current).ReferenceA.ToNurbsCurve(), GetDocumentSettings(DBN.Current).ReferenceAttributes)
        ' The offset curve is added only in curve-list mode, the same flag that chose CurvesA
        ' above.
        If GetDocumentSettings(DBN.Current).UseCurveList = True Then
            If BaseObject(DBN.Current).OffsetA IsNot Nothing Then BaseObject(DBN.Current).OffsetAId = a.Objects.AddCurve(BaseObject(DBN.Current).OffsetA.ToNurbsCurve(), GetDocumentSettings(DBN.Current).OffsetAttributes)
        End If
        ' Marks section A as current after its curves are in the document, so code reading
        ' CurrentSection after this call sees A.
        GetDocumentSettings(DBN.Current).CurrentSection = SectionA
        ' Boxes, meshes and the surface each sit behind their own flag and all use BoxAttributes;
        ' repeating the call adds new objects and overwrites the stored ids.
        If GetDocumentSettings(DBN.Current).AddBoxes = True Then
            InnerBoxAId = a.Objects.AddBrep(InnerBoxA, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterBoxAId = a.Objects.AddBrep(OuterBoxA, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddMeshes = True Then
            InnerMeshAId = a.Objects.AddMesh(InnerMeshA, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterMeshAId = a.Objects.AddMesh(OuterMeshA, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddSurfaces = True Then
            SurfaceAId = a.Objects.AddSurface(SurfaceA, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
    End Sub

    ''' <summary>
    ''' Applies the section A sequence to section B's curve or curve list, reference, offset, boxes,
    ''' meshes and surface.
    ''' </summary>
    Friend Sub AddCurvesToLayer(a As RhinoDoc, b As Boolean)
        Dim e As DocumentSettings = GetDocumentSettings(DBN.Current)
        Dim l As Boolean = GetDocumentSettings(DBN.Current).UseCurveList = True
        If l Then
            If CurvesB IsNot Nothing Then
                For Each crv As NurbsCurve In CurvesB
                    CurveBId = a.Objects.AddCurve(crv, GetDocumentSettings(DBN.Current).CurveAttributes)
                Next
            Else
                CurveBId = a.Objects.AddCurve(CurveB, GetDocumentSettings(DBN.Current).CurveAttributes)
            End If
        Else
            CurveBId = a.Objects.AddCurve(CurveB, GetDocumentSettings(DBN.Current).CurveAttributes)
        End If
        ' With b True the method stops after the curves and leaves CurrentSection unchanged.
        If b Then Return
        If BaseObject(DBN.Current).ReferenceB IsNot Nothing Then BaseObject(DBN.Current).ReferenceBId = a.Objects.AddCurve(BaseObject(DBN.Current).ReferenceB.ToNurbsCurve(), GetDocumentSettings(DBN.Current).ReferenceAttributes)
        If GetDocumentSettings(DBN.Current).UseCurveList = True Then
            If BaseObject(DBN.Current).OffsetB IsNot Nothing Then BaseObject(DBN.Current).OffsetBId = a.Objects.AddCurve(BaseObject(DBN.Current).OffsetB.ToNurbsCurve(), GetDocumentSettings(DBN.Current).OffsetAttributes)
        End If
        ' Marks section B as current after its reference and offset curves are added.
        GetDocumentSettings(DBN.Current).CurrentSection = SectionB
        If GetDocumentSettings(DBN.Current).AddBoxes = True Then
            InnerBoxBId = a.Objects.AddBrep(InnerBoxB, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterBoxBId = a.Objects.AddBrep(OuterBoxB, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddMeshes = True Then
            InnerMeshBId = a.Objects.AddMesh(InnerMeshB, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterMeshBId = a.Objects.AddMesh(OuterMeshB, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddSurfaces = True Then
            SurfaceBId = a.Objects.AddSurface(SurfaceB, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
    End Sub

    ''' <summary>
    ''' Follows the section A sequence for section C, except that it adds one mesh, MeshC, rather
    ''' than an inner and outer pair, and no surface.
    ''' </summary>
    Friend Sub AddCurvesAndMarks(a As RhinoDoc, b As Boolean)
        Dim e As DocumentSettings = GetDocumentSettings(DBN.Current)
        Dim l As Boolean = GetDocumentSettings(DBN.Current).UseCurveList = True
        If l Then
            ' As with the other sections, CurveCId ends with the id of the last curve in the list.
            If CurvesC IsNot Nothing Then
                For Each crv As NurbsCurve In CurvesC
                    CurveCId = a.Objects.AddCurve(crv, GetDocumentSettings(DBN.Current).CurveAttributes)
                Next
            Else
                CurveCId = a.Objects.AddCurve(CurveC, GetDocumentSettings(DBN.Current).CurveAttributes)
            End If
        Else
            CurveCId = a.Objects.AddCurve(CurveC, GetDocumentSettings(DBN.Current).CurveAttributes)
        End If
        If b Then Return
        If BaseObject(DBN.Current).ReferenceC IsNot Nothing Then BaseObject(DBN.Current).ReferenceCId = a.Objects.AddCurve(BaseObject(DBN.Current).ReferenceC.ToNurbsCurve(), GetDocumentSettings(DBN.Current).ReferenceAttributes)
        If GetDocumentSettings(DBN.Current).UseCurveList = True Then
            If BaseObject(DBN.Current).OffsetC IsNot Nothing Then BaseObject(DBN.Current).OffsetCId = a.Objects.AddCurve(BaseObject(DBN.Current).OffsetC.ToNurbsCurve(), GetDocumentSettings(DBN.Current).OffsetAttributes)
        End If
        ' Marks section C as current before its boxes and mesh are added.
        GetDocumentSettings(DBN.Current).CurrentSection = SectionC
        If GetDocumentSettings(DBN.Current).AddBoxes = True Then
            InnerBoxCId = a.Objects.AddBrep(InnerBoxC, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterBoxCId = a.Objects.AddBrep(OuterBoxC, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddMeshes = True Then
            MeshCId = a.Objects.AddMesh(MeshC, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence for section D, with one mesh and no surface.
    ''' </summary>
    Friend Sub AddCurveGroups(a As RhinoDoc, b As Boolean)
        Dim e As DocumentSettings = GetDocumentSettings(DBN.Current)
        Dim l As Boolean = GetDocumentSettings(DBN.Current).UseCurveList = True
        If l Then
            If CurvesD IsNot Nothing Then
                For Each crv As NurbsCurve In CurvesD
                    CurveDId = a.Objects.AddCurve(crv, GetDocumentSettings(DBN.Current).CurveAttributes)
                Next
            Else
                CurveDId = a.Objects.AddCurve(CurveD, GetDocumentSettings(DBN.Current).CurveAttributes)
            End If
        Else
            CurveDId = a.Objects.AddCurve(CurveD, GetDocumentSettings(DBN.Current).CurveAttributes)
        End If
        If b Then Return
        ' Unlike the other three methods, this sets CurrentSection before the reference and offset
        ' curves are added rather than after.
        GetDocumentSettings(DBN.Current).CurrentSection = SectionD
        If BaseObject(DBN.Current).ReferenceD IsNot Nothing Then BaseObject(DBN.Current).ReferenceDId = a.Objects.AddCurve(BaseObject(DBN.Current).ReferenceD.ToNurbsCurve(), GetDocumentSettings(DBN.Current).ReferenceAttributes)
        If GetDocumentSettings(DBN.Current).UseCurveList = True Then
            If BaseObject(DBN.Current).OffsetD IsNot Nothing Then BaseObject(DBN.Current).OffsetDId = a.Objects.AddCurve(BaseObject(DBN.Current).OffsetD.ToNurbsCurve(), GetDocumentSettings(DBN.Current).OffsetAttributes)
        End If
        If GetDocumentSettings(DBN.Current).AddBoxes = True Then
            InnerBoxDId = a.Objects.AddBrep(InnerBoxD, GetDocumentSettings(DBN.Current).BoxAttributes)
            OuterBoxDId = a.Objects.AddBrep(OuterBoxD, GetDocumentSettings(DBN.Current).BoxAttributes)
        End If
        ' The mesh is added only when AddMeshes is True, and with no surface step for section D
        ' the method ends here.
        If GetDocumentSettings(DBN.Current).AddMeshes = True Then MeshDId = a.Objects.AddMesh(MeshD, GetDocumentSettings(DBN.Current).BoxAttributes)
    End Sub

End Class
