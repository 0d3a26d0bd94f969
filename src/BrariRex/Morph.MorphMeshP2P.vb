' Deforms geometry with a trivariate Bernstein free-form deformation over an axis-aligned box, and
' drives that deformation from pairs of start and end points. FFD and FFDMesh share one mapping:
' each point is scaled into box coordinates and replaced by a Bernstein-weighted blend of the
' lattice P. MorphMeshP2P builds a regular lattice over the mesh's box and pushes each lattice
' point by a distance-weighted average of the pair displacements. It then reassigns the start
' points from MorphMatchPoints and the mesh from FFDMesh, repeating for the given number of
' iterations.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Geometry.Collections

Namespace BrariRex
  Partial Public Class Morph
    Inherits Command

    ''' <summary>
    ''' The lattice dimensions come from P itself, so an array indexed 0..l, 0..m, 0..n sets the
    ''' Bernstein degree l, m and n along X, Y and Z.
    ''' </summary>
    Public Overloads Function FFD(NurbsSurface As NurbsSurface, P(,,) As Point3d, BoundingBox As BoundingBox) As NurbsSurface

      Dim u, v, w As Double
      Dim Pl As Point3d

      Dim l As Integer = P.GetLength(0) - 1
      Dim m As Integer = P.GetLength(1) - 1
      Dim n As Integer = P.GetLength(2) - 1

      Dim PolSrfNew As New List(Of Point3d)
      Dim Pt As List(Of Point3d) = New List(Of Point3d)

      Dim CountU As Integer = NurbsSurface.Points.CountU
      Dim CountV As Integer = NurbsSurface.Points.CountV

      ' U index outer and V index inner; the moved points are set back below in this same
      ' order.
      For tj As Integer = 0 To CountU - 1
        For ti As Integer = 0 To CountV - 1
          PolSrfNew.Add(NurbsSurface.Points.GetControlPoint(tj, ti).Location)
        Next
      Next

      For tt As Integer = 0 To PolSrfNew.Count - 1
        ' A point at X=2.5 in a box spanning 0 to 10 gives u=0.25; points outside the box fall
        ' outside 0..1 and are extrapolated by the same polynomials.
        u = (PolSrfNew(tt).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
        v = (PolSrfNew(tt).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
        w = (PolSrfNew(tt).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)

        Pl = New Point3d(0, 0, 0)
        For i As Integer = 0 To l
          Dim Pl2 As Point3d = New Point3d(0, 0, 0)
          For j As Integer = 0 To m
            Dim Pl3 As Point3d = New Point3d(0, 0, 0)
            For k As Integer = 0 To n
              ' This is n choose k times (1-w)^(n-k) times w^k; with n=1 and w=0.25 it gives 0.75
              ' for k=0 and 0.25 for k=1, and the weights for any w sum to 1.
              Dim W0 As Double = Factorial(n) / (Factorial(k) * Factorial(n - k)) * Math.Pow(1 - w, n - k) * Math.Pow(w, k)
              Pl3 += P(i, j, k) * W0
            Next
            Dim V0 As Double = Factorial(m) / (Factorial(j) * Factorial(m - j)) * Math.Pow(1 - v, m - j) * Math.Pow(v, j)
            Pl2 += Pl3 * V0
          Next
          ' When P is the regular grid over the box, these sums return the input point unchanged,
          ' because Bernstein weights reproduce linear coordinates; only displaced lattice points
          ' move the geometry.
          Dim U0 As Double = Factorial(l) / (Factorial(i) * Factorial(l - i)) * Math.Pow(1 - u, l - i) * Math.Pow(u, i)
          Pl += Pl2 * U0
        Next
        Pt.Add(Pl)
      Next

      ' A copy of the original surface, keeping its degrees, knots and weights, with each control
      ' point moved to its deformed location.
      Dim NS As NurbsSurface = DirectCast(NurbsSurface.Duplicate(), NurbsSurface)
      For tj As Integer = 0 To CountU - 1
        For ti As Integer = 0 To CountV - 1
          ' Pt is flat in collection order, so the index is tj*CountV+ti; with CountV=4, control
          ' point (2,1) reads Pt(9).
          NS.Points.SetControlPoint(tj, ti, New ControlPoint(Pt(tj * CountV + ti), NurbsSurface.Points.GetControlPoint(tj, ti).Weight))
        Next
      Next
      Return NS
    End Function

    ''' <summary>
    ''' Builds a new mesh instead of editing the input, with vertex positions mapped exactly as in
    ''' FFD.
    ''' </summary>
    Public Function FFDMesh(Mesh As Mesh, P(,,) As Point3d, BoundingBox As BoundingBox) As Mesh
      Dim u, v, w As Double
      Dim MorphMeshCentroid As Point3d

      Dim RefMorph2 As New Mesh
      Dim vl As MeshVertexList = Mesh.Vertices
      Dim vsc As MeshFaceList = Mesh.Faces

      Dim l As Integer = P.GetLength(0) - 1
      Dim m As Integer = P.GetLength(1) - 1
      Dim n As Integer = P.GetLength(2) - 1

      For t As Integer = 0 To vl.Count - 1
        u = (vl(t).X - BoundingBox.Min.X) / (BoundingBox.Max.X - BoundingBox.Min.X)
        v = (vl(t).Y - BoundingBox.Min.Y) / (BoundingBox.Max.Y - BoundingBox.Min.Y)
        w = (vl(t).Z - BoundingBox.Min.Z) / (BoundingBox.Max.Z - BoundingBox.Min.Z)

        MorphMeshCentroid = New Point3d(0, 0, 0)
        For i As Integer = 0 To l
          Dim Morph2 As Point3d = New Point3d(0, 0, 0)
          For j As Integer = 0 To m
            Dim Morph5 As Point3d = New Point3d(0, 0, 0)
            For k As Integer = 0 To n
              Dim W0 As Double = Factorial(n) / (Factorial(k) * Factorial(n - k)) * Math.Pow(1 - w, n - k) * Math.Pow(w, k)
              Morph5 += P(i, j, k) * W0
            Next
            Dim V0 As Double = Factorial(m) / (Factorial(j) * Factorial(m - j)) * Math.Pow(1 - v, m - j) * Math.Pow(v, j)
            Morph2 += Morph5 * V0
          Next
          Dim U0 As Double = Factorial(l) / (Factorial(i) * Factorial(l - i)) * Math.Pow(1 - u, l - i) * Math.Pow(u, i)
          MorphMeshCentroid += Morph2 * U0
        Next
        ' Vertices are added in their original order, so the face indices copied below still refer
        ' to the matching moved vertices.
        RefMorph2.Vertices.Add(MorphMeshCentroid)
      Next

      For b As Integer = 0 To vsc.Count - 1
        RefMorph2.Faces.AddFace(vsc(b))
      Next
      RefMorph2.Normals.ComputeNormals()
      RefMorph2.Compact()

      Return RefMorph2

    End Function

    Public Function MorphMeshP2P(doc As RhinoDoc, Mesh As Mesh, StartPoints As List(Of Point3d), EndPoints As List(Of Point3d), l As Integer, m As Integer, n As Integer, iterations As Integer) As Mesh
      Dim iWp As Double
      Dim flipped As Boolean

      ' The lattice holds (l+1)*(m+1)*(n+1) points.
      Dim dir(l, m, n) As Point3d

      Dim BoundingBox As BoundingBox = Mesh.GetBoundingBox(False)

      ' The box is measured once before this loop, so each pass restarts from a regular lattice
      ' over the original extent while the mesh keeps its accumulated deformation.
      For count As Integer = 0 To iterations - 1

        For i As Integer = 0 To l
          For j As Integer = 0 To m
            For k As Integer = 0 To n
              ' With the box spanning 0 to 10 in X and l=2, the points sit at X = 0, 5 and 10.
              Dim u As Double = BoundingBox.Min.X + (BoundingBox.Max.X - BoundingBox.Min.X) / l * i
              Dim v As Double = BoundingBox.Min.Y + (BoundingBox.Max.Y - BoundingBox.Min.Y) / m * j
              Dim w As Double = BoundingBox.Min.Z + (BoundingBox.Max.Z - BoundingBox.Min.Z) / n * k

              dir(i, j, k) = New Point3d(u, v, w)
            Next
          Next
        Next

        For i As Integer = 0 To l
          For j As Integer = 0 To m
            For k As Integer = 0 To n
              Dim SumX As Double = 0
              Dim SumY As Double = 0
              Dim SumZ As Double = 0

              ' StartPoints is read at the same index as EndPoints, so it needs at least as many
              ' entries.
              For q As Integer = 0 To EndPoints.Count - 1
                Dim MorphShoemaker As Vector3d = EndPoints(q) - StartPoints(q)

                Dim d As Double = dir(i, j, k).DistanceTo(StartPoints(q))
                iWp = DataTables.GetDouble(60) * Math.Pow(DataTables.GetDouble(0) - d, DataTables.GetDouble(58))
                ' When the distance exceeds that table value the base turns negative; forcing the
                ' weight to zero keeps far pairs from acting and stops Math.Pow from returning NaN
                ' for a fractional exponent.
                flipped = DataTables.GetDouble(0) - d < 0
                If flipped Then
                  iWp = 0
                End If

                Dim Shift As Vector3d = MorphShoemaker * iWp
                SumX += Shift.X
                SumY += Shift.Y
                SumZ += Shift.Z
              Next

              ' The sum is divided by the count of all pairs, including those with zero weight, so
              ' pairs far away dilute the shift; at least one pair is needed.
              Dim Morph1 As Double = SumX / EndPoints.Count
              Dim Morph22 As Double = SumY / EndPoints.Count
              Dim Morph3242 As Double = SumZ / EndPoints.Count

              dir(i, j, k) = New Point3d(Morph1, Morph22, Morph3242) + dir(i, j, k)
            Next
          Next
        Next

        ' The displaced lattice and the unchanged box are passed, and the next pass measures
        ' distances from the returned start points.
        StartPoints = MorphMatchPoints(StartPoints, dir, BoundingBox)
        Mesh = FFDMesh(Mesh, dir, BoundingBox)
      Next

      Return Mesh
    End Function

  End Class
End Namespace
