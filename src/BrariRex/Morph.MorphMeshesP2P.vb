' Deforms geometry iteratively by pulling a regular lattice of points toward paired start and end
' points, in three variants: meshes only, meshes plus points, and NURBS surfaces plus points. Each
' iteration lays an (l+1)×(m+1)×(n+1) lattice over the bounding box of a reference object. Every
' lattice point is moved by a capped, distance-weighted average of the start-to-end displacements.
' The moved lattice and its source box then go to MpointsList, MmeshesList or MNurbsList to morph
' the geometry, and the morphed results replace the ByRef arguments. The lattice points and
' reference object are redrawn as temporary document objects each iteration and deleted at the
' end.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.Input

Namespace BrariRex

    Partial Public Class Morph
        Inherits Command

        ''' <summary>
        ''' Morphs Meshes in place (it is ByRef) over the given number of iterations, using
        ''' Meshes(0) both as the reference whose box sizes the lattice and as the preview object,
        ''' so Meshes must not be empty. StartPoints pairs by index with EndPoints and must hold at
        ''' least EndPoints.Count entries. Each of l, m and n is a divisor in the lattice spacing,
        ''' so each must be nonzero for finite positions.
        ''' </summary>
        Public Function MorphMeshesP2P(doc As RhinoDoc, ByRef Meshes As List(Of Mesh), ByRef StartPoints As List(Of Point3d), EndPoints As List(Of Point3d), l As Integer, m As Integer, n As Integer, iterations As Integer) As Mesh
            ' Lattice positions, rebuilt undeformed at the start of every iteration and then
            ' displaced in place; VB array bounds are inclusive, so each axis holds l+1, m+1 or
            ' n+1 points.
            Dim PointField(l, m, n) As Point3d
            ' Document ids of the preview points, kept across iterations so each pass can delete
            ' the points the previous pass added.
            Dim IDs(l, m, n) As Guid
            Dim MeshCollection As Guid

            Dim distance As Vector3d
            Dim field As New List(Of Vector3d(,,))

            Dim x, y, z As Integer
            Dim posX, posY, posZ As Double

            ' Count of start/end pairs close enough to influence the current lattice point; it is
            ' the divisor of the averaged displacement.
            Dim VecLength As Integer

            Dim VectorsR(l, m, n) As Vector3d
            Dim VectorsOLD(l, m, n) As Vector3d
            Dim VectorsNEW(l, m, n) As Vector3d

            Dim AddedVecs As New Point3d
            Dim AddedVecR As New Point3d

            Dim DistFromMeshes As Double
            Dim mainSampleL As Double

            Dim chords As Double

            Dim counter As Integer

            Dim MyBBox As BoundingBox

            Dim point As Integer

            ''░░░░░░░░░░░░░░░ objects attributes ░░░░░░░░░░░░░░░░
            Dim ObjA As ObjectAttributes = New ObjectAttributes

            ' StartPoints is replaced with its morphed positions at the end of each pass, so later
            ' passes measure End minus Start from where the start points have moved, not from
            ' where they began.
            For counter = 0 To iterations - 1

                ' The box is recomputed every pass from the already morphed reference mesh, so the
                ' lattice follows the geometry as it deforms.
                MyBBox = Meshes(0).GetBoundingBox(False)
                ' Influence radius: the sum of the three cell sizes times 10/9. For a 10×10×10 box
                ' with l=m=n=5, each cell is 2, the sum is 6, and the radius is 6.667.
                mainSampleL = (((MyBBox.Max.X - MyBBox.Min.X) / l) + ((MyBBox.Max.Y - MyBBox.Min.Y) / m) + ((MyBBox.Max.Z - MyBBox.Min.Z) / n)) / 9 * 10

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            ' Linear interpolation from Min to Max, so x=0 lands on Min.X and x=l
                            ' lands exactly on Max.X.
                            posX = MyBBox.Min.X + (MyBBox.Max.X - MyBBox.Min.X) / l * x
                            posY = MyBBox.Min.Y + (MyBBox.Max.Y - MyBBox.Min.Y) / m * y
                            posZ = MyBBox.Min.Z + (MyBBox.Max.Z - MyBBox.Min.Z) / n * z
                            PointField(x, y, z) = New Point3d(posX, posY, posZ)
                        Next
                    Next
                Next

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n

                            AddedVecs = New Point3d(0, 0, 0)

                            ' Starts by assuming every pair contributes; pairs found out of range
                            ' are subtracted below.
                            VecLength = EndPoints.Count

                            For point = 0 To EndPoints.Count - 1

                                ' Full displacement this pair asks for; its length only matters in
                                ' the capped branch.
                                distance = EndPoints(point) - StartPoints(point)

                                DistFromMeshes = PointField(x, y, z).DistanceTo(StartPoints(point))

                                ' Weight falls linearly from 9 at the start point to 0 at the
                                ' influence radius. With radius 6.667 and a distance of 3.333, the
                                ' weight is 4.5.
                                chords = 9 * ((mainSampleL - DistFromMeshes) / mainSampleL)
                                ' Beyond the radius the weight is zeroed and the pair is dropped
                                ' from the divisor. A point exactly at the radius keeps its count
                                ' but adds nothing.
                                If mainSampleL - DistFromMeshes < 0 Then
                                    chords = 0
                                    VecLength -= 1
                                End If

                                ' Caps each pair's push at a quarter of the radius. With
                                ' displacement (1,0,0), radius 6.667 and weight 4.5, the length is
                                ' 4.5, which exceeds 1.667, so (1.667,0,0) is added. At distance 6
                                ' the weight is 0.9, which stays under the cap, so (0.9,0,0) is
                                ' added. A zero-length displacement never enters this branch, so
                                ' the division by distance.Length there is not by zero.
                                If (chords * distance).Length > mainSampleL / 4 Then
                                    AddedVecs = AddedVecs + (mainSampleL / 4 / distance.Length) * distance
                                Else
                                    AddedVecs = AddedVecs + chords * distance
                                End If

                            Next

                            AddedVecR = New Point3d(0, 0, 0)
                            ' Averages only over pairs within range; a lattice point that no pair
                            ' reaches stays where it is.
                            If VecLength > 0 Then AddedVecR = AddedVecs / VecLength

                            ' Displacement is applied after all pairs are summed, so later pairs
                            ' do not see earlier ones' effect on this point.
                            PointField(x, y, z) = AddedVecR + PointField(x, y, z)
                        Next
                    Next
                Next

                ' The helpers receive the displaced lattice and the box it was built on; their
                ' results replace the ByRef lists so the caller sees the morph after each pass.
                StartPoints = MpointsList(StartPoints, PointField, MyBBox)
                Meshes = MmeshesList(Meshes, PointField, MyBBox)

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            ' Swaps last pass's preview point for the new lattice position,
                            ' keeping exactly one preview point per lattice node in the document.
                            doc.Objects.Delete(IDs(x, y, z), True)
                            IDs(x, y, z) = doc.Objects.AddPoint(PointField(x, y, z))
                        Next
                    Next
                Next

                doc.Objects.Delete(MeshCollection, True)
                ' Only the first mesh is previewed, replacing the previous pass's copy.
                MeshCollection = doc.Objects.AddMesh(Meshes(0))
                doc.Views.Redraw()

            Next

            ' Removes every preview object once all passes finish, so only the caller's ByRef
            ' results carry the morph.
            For x = 0 To l
                For y = 0 To m
                    For z = 0 To n
                        doc.Objects.Delete(IDs(x, y, z), True)
                    Next
                Next
            Next
            doc.Objects.Delete(MeshCollection, True)
        End Function
        ''' <summary>
        ''' Same lattice morph, but the lattice is sized and previewed from StartMesh, and four
        ''' ByRef inputs are morphed each pass: StartPoints, PointsToMorph, MeshesToMorph and
        ''' StartMesh. TargetPoints pairs by index with StartPoints.
        ''' </summary>
        Public Function MorphMeshesAndPointsP2P(doc As RhinoDoc, ByRef MeshesToMorph As List(Of Mesh), ByRef PointsToMorph As List(Of Point3d), ByRef StartMesh As Mesh, ByRef StartPoints As List(Of Point3d), TargetPoints As List(Of Point3d), l As Integer, m As Integer, n As Integer, iterations As Integer) As Mesh
            Dim PointField(l, m, n) As Point3d
            Dim IDs(l, m, n) As Guid
            Dim MeshCollection As Guid

            Dim distance As Vector3d
            Dim field As New List(Of Vector3d(,,))

            Dim x, y, z As Integer
            Dim posX, posY, posZ As Double

            Dim VecLength As Integer

            Dim VectorsR(l, m, n) As Vector3d
            Dim VectorsOLD(l, m, n) As Vector3d
            Dim VectorsNEW(l, m, n) As Vector3d

            Dim AddedVecs As New Point3d
            Dim AddedVecR As New Point3d

            Dim DistFromMeshes As Double
            Dim mainSampleL As Double

            Dim chords As Double

            Dim counter As Integer

            Dim MyBBox As BoundingBox

            Dim point As Integer

            ''░░░░░░░░░░░░░░░ objects attributes ░░░░░░░░░░░░░░░░
            Dim ObjA As ObjectAttributes = New ObjectAttributes

            For counter = 0 To iterations - 1

                ' StartMesh, not the meshes being morphed, drives the lattice box, so that box
                ' tracks StartMesh as it deforms.
                MyBBox = StartMesh.GetBoundingBox(False)
                mainSampleL = (((MyBBox.Max.X - MyBBox.Min.X) / l) + ((MyBBox.Max.Y - MyBBox.Min.Y) / m) + ((MyBBox.Max.Z - MyBBox.Min.Z) / n)) / 9 * 10

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            posX = MyBBox.Min.X + (MyBBox.Max.X - MyBBox.Min.X) / l * x
                            posY = MyBBox.Min.Y + (MyBBox.Max.Y - MyBBox.Min.Y) / m * y
                            posZ = MyBBox.Min.Z + (MyBBox.Max.Z - MyBBox.Min.Z) / n * z
                            PointField(x, y, z) = New Point3d(posX, posY, posZ)
                        Next
                    Next
                Next

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n

                            AddedVecs = New Point3d(0, 0, 0)

                            VecLength = TargetPoints.Count

                            For point = 0 To TargetPoints.Count - 1

                                distance = TargetPoints(point) - StartPoints(point)

                                DistFromMeshes = PointField(x, y, z).DistanceTo(StartPoints(point))

                                chords = 9 * ((mainSampleL - DistFromMeshes) / mainSampleL)
                                If mainSampleL - DistFromMeshes < 0 Then
                                    chords = 0
                                    VecLength -= 1
                                End If

                                If (chords * distance).Length > mainSampleL / 4 Then
                                    AddedVecs = AddedVecs + (mainSampleL / 4 / distance.Length) * distance
                                Else
                                    AddedVecs = AddedVecs + chords * distance
                                End If

                            Next

                            AddedVecR = New Point3d(0, 0, 0)
                            If VecLength > 0 Then AddedVecR = AddedVecs / VecLength

                            PointField(x, y, z) = AddedVecR + PointField(x, y, z)
                        Next
                    Next
                Next

                ' All four inputs are morphed with the same lattice and box, so they deform
                ' consistently; StartPoints must be updated for the next pass's displacements to
                ' shrink.
                StartPoints = MpointsList(StartPoints, PointField, MyBBox)
                PointsToMorph = MpointsList(PointsToMorph, PointField, MyBBox)
                MeshesToMorph = MmeshesList(MeshesToMorph, PointField, MyBBox)
                StartMesh = MmeshesList(StartMesh, PointField, MyBBox)

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            doc.Objects.Delete(IDs(x, y, z), True)
                            IDs(x, y, z) = doc.Objects.AddPoint(PointField(x, y, z))
                        Next
                    Next
                Next

                doc.Objects.Delete(MeshCollection, True)
                ' The morphed StartMesh is the preview, replacing last pass's copy.
                MeshCollection = doc.Objects.AddMesh(StartMesh)
                doc.Views.Redraw()

            Next

            For x = 0 To l
                For y = 0 To m
                    For z = 0 To n
                        doc.Objects.Delete(IDs(x, y, z), True)
                    Next
                Next
            Next
            doc.Objects.Delete(MeshCollection, True)
        End Function
        ''' <summary>
        ''' NURBS-surface variant: StartNurbsSurface sizes the lattice box and serves as the
        ''' preview, while Points, StartPoints and each surface in NurbsSurfaces are morphed in
        ''' place through the ByRef arguments.
        ''' </summary>
        Public Function MorphNurbsSurfacesAndPointsP2P(doc As RhinoDoc, ByRef NurbsSurfaces As List(Of NurbsSurface), ByRef Points As List(Of Point3d), ByRef StartNurbsSurface As NurbsSurface, ByRef StartPoints As List(Of Point3d), EndPoints As List(Of Point3d), l As Integer, m As Integer, n As Integer, iterations As Integer) As Result
            Dim PointField(l, m, n) As Point3d
            Dim IDs(l, m, n) As Guid
            Dim MeshCollection As Guid

            Dim distance As Vector3d
            Dim field As New List(Of Vector3d(,,))

            Dim x, y, z As Integer
            Dim posX, posY, posZ As Double

            Dim VecLength As Integer

            Dim VectorsR(l, m, n) As Vector3d
            Dim VectorsOLD(l, m, n) As Vector3d
            Dim VectorsNEW(l, m, n) As Vector3d

            Dim AddedVecs As New Point3d
            Dim AddedVecR As New Point3d

            Dim DistFromMeshes As Double
            Dim mainSampleL As Double

            Dim chords As Double

            Dim counter As Integer

            Dim MyBBox As BoundingBox

            Dim point As Integer

            ''░░░░░░░░░░░░░░░ objects attributes ░░░░░░░░░░░░░░░░
            Dim ObjA As ObjectAttributes = New ObjectAttributes

            For counter = 0 To iterations - 1

                ' The box comes from the morphed StartNurbsSurface, so it is recomputed after each
                ' deformation.
                MyBBox = StartNurbsSurface.GetBoundingBox(False)
                mainSampleL = (((MyBBox.Max.X - MyBBox.Min.X) / l) + ((MyBBox.Max.Y - MyBBox.Min.Y) / m) + ((MyBBox.Max.Z - MyBBox.Min.Z) / n)) / 9 * 10

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            posX = MyBBox.Min.X + (MyBBox.Max.X - MyBBox.Min.X) / l * x
                            posY = MyBBox.Min.Y + (MyBBox.Max.Y - MyBBox.Min.Y) / m * y
                            posZ = MyBBox.Min.Z + (MyBBox.Max.Z - MyBBox.Min.Z) / n * z
                            PointField(x, y, z) = New Point3d(posX, posY, posZ)
                        Next
                    Next
                Next

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n

                            AddedVecs = New Point3d(0, 0, 0)

                            VecLength = EndPoints.Count

                            For point = 0 To EndPoints.Count - 1

                                distance = EndPoints(point) - StartPoints(point)

                                DistFromMeshes = PointField(x, y, z).DistanceTo(StartPoints(point))

                                chords = 9 * ((mainSampleL - DistFromMeshes) / mainSampleL)
                                If mainSampleL - DistFromMeshes < 0 Then
                                    chords = 0
                                    VecLength -= 1
                                End If

                                If (chords * distance).Length > mainSampleL / 4 Then
                                    AddedVecs = AddedVecs + (mainSampleL / 4 / distance.Length) * distance
                                Else
                                    AddedVecs = AddedVecs + chords * distance
                                End If

                            Next

                            AddedVecR = New Point3d(0, 0, 0)
                            If VecLength > 0 Then AddedVecR = AddedVecs / VecLength

                            PointField(x, y, z) = AddedVecR + PointField(x, y, z)
                        Next
                    Next
                Next

                StartPoints = MpointsList(StartPoints, PointField, MyBBox)
                Points = MpointsList(Points, PointField, MyBBox)
                ' MNurbsList takes one surface at a time here, so each list entry is replaced
                ' individually rather than the list being reassigned.
                For i As Integer = 0 To NurbsSurfaces.Count - 1
                    NurbsSurfaces(i) = MNurbsList(NurbsSurfaces(i), PointField, MyBBox)
                Next
                StartNurbsSurface = MNurbsList(StartNurbsSurface, PointField, MyBBox)

                For x = 0 To l
                    For y = 0 To m
                        For z = 0 To n
                            doc.Objects.Delete(IDs(x, y, z), True)
                            IDs(x, y, z) = doc.Objects.AddPoint(PointField(x, y, z))
                        Next
                    Next
                Next

                doc.Objects.Delete(MeshCollection, True)
                ' The preview is added as a surface; MeshCollection holds its id even though the
                ' object is not a mesh.
                MeshCollection = doc.Objects.AddSurface(StartNurbsSurface)
                doc.Views.Redraw()

            Next

            ' Final cleanup mirrors the mesh variants, removing all preview points and the preview
            ' surface.
            For x = 0 To l
                For y = 0 To m
                    For z = 0 To n
                        doc.Objects.Delete(IDs(x, y, z), True)
                    Next
                Next
            Next
            doc.Objects.Delete(MeshCollection, True)
        End Function

    End Class
End Namespace
