' Runs a Rhino command that pushes part of a bridge model outward around a point the user picks on
' its surface. It first checks the licence and workflow state, prepares layers, toolbox and
' settings, and runs a scripted pick whose point becomes MAT_REF. It then builds MAT_OFFSET, a
' target point 5 units along the outward surface normal. Next it repeats a scripted cycle once per
' Bridge_Level. In each cycle, grips are turned on and those near the pick are moved toward the
' target, and then each curve and the solid of Brid are re-read from the document, hidden and
' stored back. Object snaps are off from the pick until every return after it, and redraw is off
' during the cycles.
Imports Rhino.Geometry

Namespace BrariRex
<Rhino.Commands.CommandStyle(Rhino.Commands.Style.ScriptRunner)> _
Public Class AdjustMaterial
    Inherits Rhino.Commands.Command
    Public Sub New()
        ' The shared field holds the most recently constructed command, and Instance returns it;
        ' it stays Nothing until Rhino creates the command.
        m_me = Me
    End Sub

    Private Shared m_me As AdjustMaterial

    Public Shared ReadOnly Property Instance() As AdjustMaterial
        Get
            Instance = m_me
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return sWCt_Adjust_Material
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result

        ' An invalid licence stops the command before any document, setting or view state is
        ' touched.
        If Not Licensing.IsValid(InitialView) Then
        Licensing.ShowMessage(InitialView)
        Return Rhino.Commands.Result.Failure
        End If

        'Delete_StdBridges
        Deleting_StdBridge(InitialView, False)

        ActualView(Update_InitialView(InitialView.m_UserControl), True)

        ' A configuration that Is_Montado reports as true is refused with a message and Failure.
        ' This happens after the bridge deletion and view update above but before any layer or
        ' setting changes.
        If Is_Montado(OpenSettings(InitialView)) Then
            MsgBox(sMsgStdImplantChangeWorkflow, vbOKOnly, sMsgInsertion)
            Return Rhino.Commands.Result.Failure
        End If

        Active_Doc(InitialView, doc)

        Layer_Insert(InitialView)

        Verify_Toolbox(doc.Views, ToolBox_Level(InitialView))

        Active_ToolBox_var(InitialView, False)

        ' These calls read or insert the setting objects for the current view. Only Brid and docS
        ' are used below.
        Dim Brid As Last = Setting_Bridge_Insert(InitialView)

        Dim stdsl As Bottom = Setting_Seat_Insert(InitialView)

        Dim tray As Insert = Setting_Insert_Insert(InitialView)

        Dim crestl As Foot = Setting_Foot_Insert(InitialView)

        Dim docS As DocumentSettings = OpenSettings(InitialView)

        ' Distance from the picked surface point to the target point, applied along a unit surface
        ' normal.
        Dim Tol_Prox As Integer = 5

        ' These settings are written into docS before the scripted steps run, so those steps see
        ' them.
        Set_BoxTray(docS, 7)
        Set_BoxTray_default(docS, 4)
        Set_Corner_Control(docS, 4)
        Set_Tol_Level(docS, 1)

        ' Osnaps are cleared so the scripted pick is not snapped. The saved value is restored
        ' before each later return.
        Dim old_osnap As Rhino.ApplicationSettings.OsnapModes = Rhino.ApplicationSettings.ModelAidSettings.OsnapModes
        Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = Rhino.ApplicationSettings.OsnapModes.None

        Rhino.RhinoApp.RunScript("Ajuste Material", True)

        Dim obj_ref As Rhino.DocObjects.RhinoObject = doc.Objects.MostRecentObject()
        ' The scripted pick must leave a point as the most recent object. Any other geometry, or
        ' none, cancels the command. The point is only a marker and is
        ' deleted below.
        Dim pick_pt As Rhino.Geometry.Point = Nothing
        If obj_ref IsNot Nothing Then pick_pt = TryCast(obj_ref.Geometry, Rhino.Geometry.Point)
        If pick_pt Is Nothing Then
            Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = old_osnap
            Return Rhino.Commands.Result.Cancel
        End If
        Dim MAT_REF As Point3d = pick_pt.Location

        doc.Objects.Delete(obj_ref, True)

        ' Refreshes the solid stored in Brid from the document object, so the surface search below
        ' works on current geometry.
        Set_StdBridge(Brid, TryCast(doc.Objects.Find(StdBridge(Brid)).Geometry, Brep))

        Dim MAT_OFFSET As Point3d
        Dim u_par As Double
        Dim v_par As Double
        Dim found_surf As Boolean = False

        ' Only a surface whose closest point lies within 0.01 of the pick is used. If none
        ' matches, the command is cancelled.
        For Each surf As Surface In Brid.BL.Surfaces
            ' ClosestPoint gives the surface parameters nearest the pick. Evaluating them back to
            ' a point allows a distance test, so only the surface the pick actually lies on
            ' passes.
            surf.ClosestPoint(MAT_REF, u_par, v_par)
            Dim surf_pt As Point3d = surf.PointAt(u_par, v_par)
            If MAT_REF.DistanceTo(surf_pt) < 0.01 Then
                Dim surf_norm As Vector3d = surf.NormalAt(u_par, v_par)
                Dim offset_vect As Vector3d = Tol_Prox * surf_norm
                MAT_OFFSET = MAT_REF + offset_vect
                ' If the normal points into the closed solid, the offset point would land inside
                ' it. Reversing the vector puts MAT_OFFSET outside. For example, a pick on the top
                ' face with an inward normal (0,0,-1) gives an offset of 5 upward after the
                ' reversal.
                If Brid.BL.IsPointInside(MAT_OFFSET, 0.001, True) Then
                    offset_vect.Reverse()
                    MAT_OFFSET = MAT_REF + offset_vect
                End If
                found_surf = True
                Exit For
            End If
        Next

        If Not found_surf Then
            Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = old_osnap
            Return Rhino.Commands.Result.Cancel
        End If

        doc.Views.RedrawEnabled = False

        ' seq and layerCount only feed the progress line written on the command line.
        Dim seq As Integer = 0
        Dim layerCount As Integer = Bridge_Level(docS)

        ' Pts_Mesh and actual_surf are parallel lists that pair the target with its source point
        ' by index. Each holds a single point, so the grip loop below runs its inner loop once.
        Dim Pts_Mesh As New List(Of Point3d)
        Pts_Mesh.Add(MAT_OFFSET)

        Dim Last_Obj As Rhino.DocObjects.RhinoObject = Nothing

        For counter As Integer = 0 To Bridge_Level(docS) - 1
            seq += 1
            Rhino.RhinoApp.WriteLine(STR_ESSENTIAL & CStr(seq) & " / " & CStr(layerCount))

            Dim actual_surf As New List(Of Point3d)
            actual_surf.Add(MAT_REF)

            ' The running values from docS are passed as text to the scripted command.
            Rhino.RhinoApp.RunScript(STR_ESSENTIAL_ & "_pos: " & CStr(BridPos_Level(docS)) & "        notch: " & CStr(BridNotch_Level(docS)) & "      passo: " & CStr(BridThickness_Level(docS)), False)

            Dim objs As IEnumerable(Of Rhino.DocObjects.RhinoObject) = doc.Objects.GetSelectedObjects(False, False)

            ' Keeps the last object selected after the script so it can be deleted at the end of
            ' this cycle.
            For Each ObjsSingle As Rhino.DocObjects.RhinoObject In objs
                Last_Obj = ObjsSingle
            Next

            Rhino.RhinoApp.RunScript("Standard", False)

            ' The second argument includes grips, so after the "Standard" script this returns the
            ' grip objects to move.
            Dim objs_IE As IEnumerable(Of Rhino.DocObjects.RhinoObject) = doc.Objects.GetSelectedObjects(False, True)

            Dim getObj_bBoxActual As BoundingBox = Brid.BL.GetBoundingBox(True)

            Dim dim_bBox_X_Actual As Double = getObj_bBoxActual.Max.X - getObj_bBoxActual.Min.X
            Dim dim_bBox_Y_Actual As Double = getObj_bBoxActual.Max.Y - getObj_bBoxActual.Min.Y
            Dim dim_bBox_Z_Actual As Double = getObj_bBoxActual.Max.Z - getObj_bBoxActual.Min.Z

            Dim Obj_bBox As BoundingBox = Brid.BL.GetBoundingBox(True)

            Dim dim_bBox_X As Double = Obj_bBox.Max.X - Obj_bBox.Min.X
            Dim dim_bBox_Y As Double = Obj_bBox.Max.Y - Obj_bBox.Min.Y
            Dim dim_bBox_Z As Double = Obj_bBox.Max.Z - Obj_bBox.Min.Z

            ' Each dimension takes the larger of the two extents per axis.
            Dim Bridge_dim_X As Double = dim_bBox_X_Actual
            If dim_bBox_X > dim_bBox_X_Actual Then Bridge_dim_X = dim_bBox_X
            Dim Bridge_dim_Y As Double = dim_bBox_Y_Actual
            If dim_bBox_Y > dim_bBox_Y_Actual Then Bridge_dim_Y = dim_bBox_Y
            Dim Bridge_dim_Z As Double = dim_bBox_Z_Actual
            If dim_bBox_Z > dim_bBox_Z_Actual Then Bridge_dim_Z = dim_bBox_Z

            ' mat_factor is the radius of influence around the pick. For example, extents 20, 10
            ' and 6 with levels 4, 2 and 3 give (5 + 5 + 2) / 3 * 2 = 8.
            Dim mat_factor As Double = ((Bridge_dim_X / BridPos_Level(docS)) + (Bridge_dim_Y / BridNotch_Level(docS)) + (Bridge_dim_Z / BridThickness_Level(docS))) / 3 * 2

            For Each grip_Obj As Rhino.DocObjects.RhinoObject In objs_IE

                Dim obj_grip As Rhino.DocObjects.GripObject = TryCast(grip_Obj, Rhino.DocObjects.GripObject)
                Dim mov_Dist As Point3d = New Point3d(0, 0, 0)
                Dim n_pts As Integer = 0
                For control_Point As Integer = 0 To actual_surf.Count - 1

                    Dim Mov_Vect As Vector3d = Pts_Mesh(control_Point) - actual_surf(control_Point)
                    Dim prox_mat As Double = obj_grip.CurrentLocation.DistanceTo(actual_surf(control_Point))
                    ' The weight falls linearly with distance and is 0 beyond mat_factor. With
                    ' mat_factor 8, a grip 2 from the pick gets 3 * 6 / 8 = 2.25, so the 5-unit
                    ' offset vector would become 11.25 long.
                    Dim mov_Dist_factor As Double = 3 * ((mat_factor - prox_mat) / mat_factor)
                    If mat_factor - prox_mat < 0 Then
                        mov_Dist_factor = 0
                    Else
                        n_pts += 1
                    End If

                    Dim Mov_Vect_Prox As Vector3d = mov_Dist_factor * Mov_Vect
                    ' Caps each movement at a fifth of the radius. The 11.25 from the example
                    ' above is cut to 8 / 5 = 1.6 along the same direction.
                    Dim Mov_Vect_Prox_lim As Double = mat_factor / 5
                    If Mov_Vect_Prox.Length > Mov_Vect_Prox_lim Then
                        Mov_Vect_Prox.Unitize()
                        Mov_Vect_Prox = Mov_Vect_Prox_lim * Mov_Vect_Prox

                    End If
                    mov_Dist = mov_Dist + Mov_Vect_Prox

                Next
                Dim mov_Dist_f As Point3d = New Point3d(0, 0, 0)
                ' Only grips within the radius are counted. A grip with no counted point stays at
                ' zero movement, which also avoids dividing by zero.
                If n_pts > 0 Then
                    mov_Dist_f = mov_Dist / n_pts
                End If
                obj_grip.CurrentLocation = obj_grip.CurrentLocation + mov_Dist_f

            Next

            ' After the grips move, each curve of Brid is found in the document by the id Brid
            ' holds. It is then hidden and stored back as a NurbsCurve, so Brid matches the edited
            ' geometry for the next cycle.
            Dim crv_obj As Rhino.DocObjects.RhinoObject = doc.Objects.Find(InnerCurve(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_InnerCurve(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWN_In(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWN_In(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWN_Sx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWN_Sx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWN_Dx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWN_Dx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPV_In(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPV_In(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPV_Sx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPV_Sx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPV_Dx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPV_Dx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWV_In(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWV_In(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWV_Sx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWV_Sx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWV_Dx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWV_Dx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWM_In(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWM_In(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWM_Sx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWM_Sx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PDWM_Dx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PDWM_Dx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPM_In(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPM_In(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPM_Sx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPM_Sx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            crv_obj = doc.Objects.Find(PUPM_Dx(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_PUPM_Dx(Brid, CType(TryCast(crv_obj.Geometry, Curve), NurbsCurve))

            ' The solid is re-read last, so the next cycle measures its bounding box from the
            ' moved shape.
            crv_obj = doc.Objects.Find(StdBridge(Brid))

            doc.Objects.Hide(crv_obj, True)

            Set_StdBridge(Brid, TryCast(crv_obj.Geometry, Brep))

            Rhino.RhinoApp.RunScript("Essential", False)

            ' Removes the object left selected by this cycle's first script, so it does not carry
            ' into the next cycle.
            doc.Objects.Delete(Last_Obj, True)

        Next
            ' Redraw is re-enabled only after all cycles, so intermediate states are never drawn.
            doc.Views.RedrawEnabled = True

            doc.Views.Redraw()

            Rhino.ApplicationSettings.ModelAidSettings.OsnapModes = old_osnap


            Return Rhino.Commands.Result.Success

    End Function

End Class
End Namespace
