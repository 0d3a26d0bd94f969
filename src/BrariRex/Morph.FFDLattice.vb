' Deforms geometry with a Bézier-style free-form deformation lattice. Each input location is
' normalized into (u, v, w) coordinates relative to the supplied bounding box. It is then replaced
' by a weighted sum of every lattice point in P, where each weight is a product of one polynomial
' term per axis. Three overloads run the same evaluation on a point list, on mesh vertices
' (keeping the faces) and on NURBS surface control points (rebuilding the surfaces). No state is
' shared between calls.
Imports System.Windows.Forms

Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
Partial Public Class Morph
    Inherits Command

    ''' <summary>
    ''' Returns a new list holding one deformed point per input point, in input order, so empty
    ''' input yields an empty list.
    ''' </summary>
    Public Overloads Function FFD(ByVal Points As List(Of Point3d), ByVal P(,,) As Point3d, ByVal BoundingBox As BoundingBox) As List(Of Point3d)

        ' Set up cage
        Dim nx As Integer = P.GetLength(0) - 1
        ' Each axis's degree is one less than the lattice size along that axis. For example, a
        ' 2x2x2 cage gives degree 1 on every axis.
        Dim ny As Integer = P.GetLength(1) - 1
        Dim nz As Integer = P.GetLength(2) - 1

        ' Deformed Points
        Dim DPoints As New List(Of Point3d)

        Dim SumX As Point3d
        Dim SumY As Point3d
        Dim SumZ As Point3d

        Dim Bu As Double
        Dim Bv As Double
        Dim Bw As Double

        Dim u As Double
        Dim v As Double
        Dim w As Double

        ' Normalization maps Min to 0 and Max to 1 on each axis, and points outside the box give
        ' values beyond that range. The box needs a nonzero extent on every axis or the division
        ' is by zero.
        For i = 0 To Points.Count - 1

            ' Scale Deformation Spaces
            u = (Points(i).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
            v = (Points(i).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
            w = (Points(i).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)

            ' The accumulators are reset at each level (per point, per x and per y), so every
            ' partial sum covers only its own slice of the lattice.
            SumX = New Point3d(0, 0, 0)

            For x = 0 To nx

                SumY = New Point3d(0, 0, 0)

                For y = 0 To ny

                    SumZ = New Point3d(0, 0, 0)

                    For z = 0 To nz

                        ' The Factorial ratio times (1-w)^(nz-z)·w^z forms the z-axis weight for
                        ' lattice index z at parameter w.
                        Bw = Command_Functions.Factorial(nz) / (Command_Functions.Factorial(z) * Command_Functions.Factorial(nz - z)) * (1 - w) ^ (nz - z) * w ^ z
                        SumZ += P(x, y, z) * Bw

                    Next

                    ' SumZ is scaled by the y weight as a whole, so each P(x,y,z) ends up weighted
                    ' by Bu·Bv·Bw.
                    Bv = Command_Functions.Factorial(ny) / (Command_Functions.Factorial(y) * Command_Functions.Factorial(ny - y)) * (1 - v) ^ (ny - y) * v ^ y
                    SumY += SumZ * Bv

                Next

                ' With nx = 1 and u = 0.25, x = 0 gets 0.75 and x = 1 gets 0.25, blending the two
                ' lattice layers 75/25.
                Bu = Command_Functions.Factorial(nx) / (Command_Functions.Factorial(x) * Command_Functions.Factorial(nx - x)) * (1 - u) ^ (nx - x) * u ^ x
                SumX += SumY * Bu

            Next

            DPoints.Add(SumX)

        Next

        Return DPoints

    End Function

    ''' <summary>
    ''' This overload uses the same evaluation as the point overload, but reads mesh vertices and
    ''' returns a new mesh.
    ''' </summary>
    Public Overloads Function FFD(ByVal Mesh As Mesh, ByVal P(,,) As Point3d, ByVal BoundingBox As BoundingBox) As Mesh

        ' Set up cage
        Dim nx As Integer = P.GetLength(0) - 1
        Dim ny As Integer = P.GetLength(1) - 1
        Dim nz As Integer = P.GetLength(2) - 1

        ' Deformed Points
        Dim DMesh As New Mesh()

        Dim SumX As Point3d
        Dim SumY As Point3d
        Dim SumZ As Point3d

        Dim Bu As Double
        Dim Bv As Double
        Dim Bw As Double

        Dim u As Double
        Dim v As Double
        Dim w As Double

        For i = 0 To Mesh.Vertices.Count - 1

            ' Scale Deformation Spaces
            u = (Mesh.Vertices.Item(i).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
            v = (Mesh.Vertices.Item(i).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
            w = (Mesh.Vertices.Item(i).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)

            SumX = New Point3d(0, 0, 0)

            For x = 0 To nx

                SumY = New Point3d(0, 0, 0)

                For y = 0 To ny

                    SumZ = New Point3d(0, 0, 0)

                    For z = 0 To nz

                        Bw = Command_Functions.Factorial(nz) / (Command_Functions.Factorial(z) * Command_Functions.Factorial(nz - z)) * (1 - w) ^ (nz - z) * w ^ z
                        SumZ += P(x, y, z) * Bw

                    Next

                    Bv = Command_Functions.Factorial(ny) / (Command_Functions.Factorial(y) * Command_Functions.Factorial(ny - y)) * (1 - v) ^ (ny - y) * v ^ y
                    SumY += SumZ * Bv

                Next

                Bu = Command_Functions.Factorial(nx) / (Command_Functions.Factorial(x) * Command_Functions.Factorial(nx - x)) * (1 - u) ^ (nx - x) * u ^ x
                SumX += SumY * Bu

            Next

            ' Vertices are appended in source order, so the original face indices still address
            ' the matching deformed vertices.
            DMesh.Vertices.Add(SumX)

        Next

        For i = 0 To Mesh.Faces.Count - 1 Step 1

            ' Faces are copied by index unchanged, so only the geometry moves and the connectivity
            ' is kept.
            DMesh.Faces.AddFace(Mesh.Faces.GetFace(i))

        Next

        ' Normals are computed on the new mesh from its deformed vertices.
        DMesh.Normals.ComputeNormals()

        Return DMesh

    End Function

    ''' <summary>
    ''' This overload deforms each surface's control points and returns one new surface per input
    ''' surface, in order.
    ''' </summary>
    Public Overloads Function FFD(ByVal NurbsSurfaces As List(Of NurbsSurface), ByVal P(,,) As Point3d, ByVal BoundingBox As BoundingBox) As List(Of NurbsSurface)

        ' Set up cage
        Dim nx As Integer = P.GetLength(0) - 1
        Dim ny As Integer = P.GetLength(1) - 1
        Dim nz As Integer = P.GetLength(2) - 1

        ' Deformed Points
        Dim DSurfaceList As New List(Of NurbsSurface)
        Dim DSurfacePts As New List(Of Point3d)
        Dim DeformedPts As New List(Of Point3d)

        Dim uCount As Integer
        Dim vCount As Integer

        Dim SumX As Point3d
        Dim SumY As Point3d
        Dim SumZ As Point3d

        Dim Bu As Double
        Dim Bv As Double
        Dim Bw As Double

        Dim u As Double
        Dim v As Double
        Dim w As Double

        For k = 0 To NurbsSurfaces.Count - 1

            ' Both point lists are recreated per surface, so each rebuilt surface receives exactly
            ' uCount·vCount points of its own.
            DSurfacePts = New List(Of Point3d)

            uCount = NurbsSurfaces.Item(k).Points.CountU
            vCount = NurbsSurfaces.Item(k).Points.CountV

            DeformedPts = New List(Of Point3d)

            ' Control points are gathered with u in the outer loop and v in the inner loop, and
            ' this order is passed unchanged to CreateFromPoints.
            For i = 0 To uCount - 1

                For j = 0 To vCount - 1

                    DSurfacePts.Add(NurbsSurfaces.Item(k).Points.GetControlPoint(i, j).Location)

                Next

            Next

            For i = 0 To DSurfacePts.Count - 1

                ' Scale Deformation Spaces
                u = (DSurfacePts.Item(i).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
                v = (DSurfacePts.Item(i).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
                w = (DSurfacePts.Item(i).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)

                SumX = New Point3d(0, 0, 0)

                For x = 0 To nx

                    SumY = New Point3d(0, 0, 0)

                    For y = 0 To ny

                        SumZ = New Point3d(0, 0, 0)

                        For z = 0 To nz

                            Bw = Command_Functions.Factorial(nz) / (Command_Functions.Factorial(z) * Command_Functions.Factorial(nz - z)) * (1 - w) ^ (nz - z) * w ^ z
                            SumZ += P(x, y, z) * Bw

                        Next

                        Bv = Command_Functions.Factorial(ny) / (Command_Functions.Factorial(y) * Command_Functions.Factorial(ny - y)) * (1 - v) ^ (ny - y) * v ^ y
                        SumY += SumZ * Bv

                    Next

                    Bu = Command_Functions.Factorial(nx) / (Command_Functions.Factorial(x) * Command_Functions.Factorial(nx - x)) * (1 - u) ^ (nx - x) * u ^ x
                    SumX += SumY * Bu

                Next

                DeformedPts.Add(SumX)

            Next

            ' The surface is rebuilt from the deformed locations only, with degree 1 in both
            ' directions.
            DSurfaceList.Add(Rhino.Geometry.NurbsSurface.CreateFromPoints(DeformedPts, uCount, vCount, 1, 1))

        Next

        Return DSurfaceList

    End Function

End Class

End Namespace
