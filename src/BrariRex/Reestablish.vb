' Rhino command that rebuilds the support body and guide curves of the plug-in's current last.
' After the license and active-tool checks, it resets the last. It then either reuses the stored
' SubD found by BLSubDID or asks the user to pick a Brep or SubD. The body goes to one of four
' setters, chosen by TrimLastByInsertSurface and IsFlat. Next it reloads the outline, top, inside,
' outside, heel and toe curves from document objects by their stored ids. Finally it finds where
' the flattened profile curve crosses a vertical surface through the axis and takes two points
' along the profile before that crossing.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.Input

Namespace BrariRex

    <CommandStyle(Style.Transparent)>
    Public Class Reestablish
        Inherits Command

        ''' <summary>
        ''' Set by the constructor and returned by Instance, so Instance holds the most recently
        ''' constructed command object.
        ''' </summary>
        Private Shared mfm As Reestablish

        Public Sub New()
            mfm = Me
        End Sub

        Public Shared ReadOnly Property Instance As Reestablish
            Get
                Return mfm
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "Reestablish"
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

            ' Check whether the license is valid
            If Not Valid(BrariRexPlugIn.Instance) Then
                ShowLicenseDialog(BrariRexPlugIn.Instance)
                Return Result.Cancel
            End If

            ' Any tool other than "Last" ends the command with Success and leaves everything
            ' unchanged, rather than cancelling.
            If BrariRexPlugIn.Instance.ActiveTool <> "Last" Then
                Return Result.Success
            End If

            ' The busy flag is cleared and the panel enabled before the LastFile check, so both
            ' happen even when no last is loaded.
            BrariRexPlugIn.Instance.IsBusy = False
            BrariRexPlugIn.Instance.m_UserControl.LastPanel.Enabled = True

            If IsNothing(BrariRexPlugIn.Instance.LastFile) Then
                MsgBox("No last is loaded.")
                Return Result.Cancel
            End If

            Dim currentLast As Last = BrariRexPlugIn.Instance.CurrentLast
            ' The reset comes before any body or curve is reassigned below.
            currentLast.Reset(True)

            Dim selectNew As Boolean = False
            ' The default is False, shown as "No", so accepting the prompt keeps the stored body.
            RhinoGet.GetBool("Use a new surface", False, "No", "Yes", selectNew)
            Dim useStored As Boolean = Not selectNew

            If useStored Then
                ' False routes the body to the left setters and True to the right ones, and IsFlat
                ' then picks the flat variant, which gives four cases.
                If currentLast.TrimLastByInsertSurface = False Then
                    If Not currentLast.IsFlat Then
                        ' The stored body is a SubD converted to a Brep, and so is a picked SubD.
                        currentLast.SetLeftBody(TryCast(doc.Objects.Find(currentLast.BLSubDID).Geometry, SubD).ToBrep())
                    Else
                        currentLast.SetLeftFlatBody(TryCast(doc.Objects.Find(currentLast.BLSubDID).Geometry, SubD).ToBrep())
                    End If
                Else
                    If Not currentLast.IsFlat Then
                        currentLast.SetRightBody(TryCast(doc.Objects.Find(currentLast.BLSubDID).Geometry, SubD).ToBrep())
                    Else
                        currentLast.SetRightFlatBody(TryCast(doc.Objects.Find(currentLast.BLSubDID).Geometry, SubD).ToBrep())
                    End If
                End If
            Else
                Dim picked As ObjRef = Nothing
                If RhinoGet.GetOneObject("Select a new support", False, ObjectType.Brep Or ObjectType.SubD, picked) <> Result.Success Then
                    Return Result.Cancel
                End If
                ' Brep() returns Nothing for a SubD pick, so the If falls through to converting
                ' the SubD to a Brep.
                Dim pickedBody As Brep = If(picked.Brep(), TryCast(picked.Geometry(), SubD)?.ToBrep())

                If currentLast.TrimLastByInsertSurface = False Then
                    If Not currentLast.IsFlat Then
                        currentLast.SetLeftBody(pickedBody)
                    Else
                        currentLast.SetLeftFlatBody(pickedBody)
                    End If
                Else
                    If Not currentLast.IsFlat Then
                        currentLast.SetRightBody(pickedBody)
                    Else
                        currentLast.SetRightFlatBody(pickedBody)
                    End If
                End If
            End If

            ' Each curve is looked up in the document by its stored object id and cast from Curve
            ' to NurbsCurve.
            currentLast.SetOutline(CType(TryCast(doc.Objects.Find(currentLast.OutlineId).Geometry, Curve), NurbsCurve))
            currentLast.SetTopLine(CType(TryCast(doc.Objects.Find(currentLast.CLbmID).Geometry, Curve), NurbsCurve))
            currentLast.SetInsideLine(CType(TryCast(doc.Objects.Find(currentLast.CLblID).Geometry, Curve), NurbsCurve))
            currentLast.SetOutsideLine(CType(TryCast(doc.Objects.Find(currentLast.CLbfID).Geometry, Curve), NurbsCurve))
            currentLast.SetHeelCurve(TryCast(doc.Objects.Find(currentLast.CLtID).Geometry, NurbsCurve))
            currentLast.SetToeCurve(TryCast(doc.Objects.Find(currentLast.CDpID).Geometry, NurbsCurve))

            ' The first joined axis curve gives the endpoints of a straight line. That line is
            ' extruded 1000 units up and shifted down 500, so the cut surface spans z from -500 to
            ' 500.
            Dim axisCurve As Curve = Curve.JoinCurves(currentLast.AxisCurves)(0)
            Dim axisStart As Point3d = axisCurve.PointAtStart
            Dim axisEnd As Point3d = axisCurve.PointAtEnd
            Dim axisLine As Line = New Line(axisStart, axisEnd)
            Dim cutSurface As Surface = Surface.CreateExtrusion(axisLine.ToNurbsCurve(), New Vector3d(0.0, 0.0, 1000.0))
            cutSurface.Translate(New Vector3d(0.0, 0.0, -500.0))

            ' Pulling onto a 2000 by 2000 WorldXY plane flattens the profile to z = 0, and the
            ' first pulled curve is used.
            Dim projected As Curve = currentLast.ProfileCurve.PullToBrepFace(New PlaneSurface(Plane.WorldXY, New Interval(-1000.0, 1000.0), New Interval(-1000.0, 1000.0)).ToBrep().Faces(0), 0.01)(0)

            ' Only the first intersection with the vertical cut surface is used.
            Dim crossPoint As Point3d = Intersection.CurveSurface(projected, cutSurface, 0.01, 0.01)(0).PointA
            Dim startParam As Double
            projected.ClosestPoint(projected.PointAtStart, startParam)
            Dim crossParam As Double
            projected.ClosestPoint(crossPoint, crossParam)
            ' This keeps the part of the profile from its start up to the crossing point.
            Dim segment As Curve = projected.Trim(startParam, crossParam)

            Dim segmentLength As Double = segment.GetLength()
            ' For example, a segment 90 long gives firstLength 60 and secondLength (90 - 60) / 2 +
            ' 60 = 75, which is 2/3 and 5/6 of the segment, both measured from the start of
            ' projected.
            Dim firstLength As Double = 2.0 * segmentLength / 3.0
            Dim firstPoint As Point3d = projected.PointAtLength(firstLength)
            Dim secondLength As Double = (segmentLength - firstLength) / 2.0 + firstLength
            Dim secondPoint As Point3d = projected.PointAtLength(secondLength)

            Return Result.Success
        End Function
    End Class
End Namespace
