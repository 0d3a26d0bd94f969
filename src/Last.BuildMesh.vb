Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Builds one mesh from 27 points. Vertex indices follow argument order (p1 is index 0, p27 is
    ''' index 26), and 24 quads plus 4 triangles refer to them, so callers must pass the points in
    ''' exactly this order.
    ''' </summary>
    Friend Function BuildMesh(ByVal p1 As Point3d, ByVal p2 As Point3d, ByVal p3 As Point3d, ByVal p4 As Point3d, ByVal p5 As Point3d, ByVal p6 As Point3d, ByVal p7 As Point3d, ByVal p8 As Point3d, ByVal p9 As Point3d, ByVal p10 As Point3d, ByVal p11 As Point3d, ByVal p12 As Point3d, ByVal p13 As Point3d, ByVal p14 As Point3d, ByVal p15 As Point3d, ByVal p16 As Point3d, ByVal p17 As Point3d, ByVal p18 As Point3d, ByVal p19 As Point3d, ByVal p20 As Point3d, ByVal p21 As Point3d, ByVal p22 As Point3d, ByVal p23 As Point3d, ByVal p24 As Point3d, ByVal p25 As Point3d, ByVal p26 As Point3d, ByVal p27 As Point3d) As Mesh

        Dim Rs_Mesh As Mesh

        Rs_Mesh = New Mesh

        ' Vertices.Add returns the new vertex's index. On this empty mesh p1 gets 0 and p27 gets
        ' 26, and the faces below refer to vertices through x1 to x27 rather than literal numbers.
        ' Equal points are not merged: two identical arguments still give two separate vertices,
        ' and faces treat them as distinct.
        Dim x1 = Rs_Mesh.Vertices.Add(p1)
        Dim x2 = Rs_Mesh.Vertices.Add(p2)
        Dim x3 = Rs_Mesh.Vertices.Add(p3)
        Dim x4 = Rs_Mesh.Vertices.Add(p4)
        Dim x5 = Rs_Mesh.Vertices.Add(p5)
        Dim x6 = Rs_Mesh.Vertices.Add(p6)
        Dim x7 = Rs_Mesh.Vertices.Add(p7)
        Dim x8 = Rs_Mesh.Vertices.Add(p8)
        Dim x9 = Rs_Mesh.Vertices.Add(p9)
        Dim x10 = Rs_Mesh.Vertices.Add(p10)
        Dim x11 = Rs_Mesh.Vertices.Add(p11)
        Dim x12 = Rs_Mesh.Vertices.Add(p12)
        Dim x13 = Rs_Mesh.Vertices.Add(p13)
        Dim x14 = Rs_Mesh.Vertices.Add(p14)
        Dim x15 = Rs_Mesh.Vertices.Add(p15)
        Dim x16 = Rs_Mesh.Vertices.Add(p16)
        Dim x17 = Rs_Mesh.Vertices.Add(p17)
        Dim x18 = Rs_Mesh.Vertices.Add(p18)
        Dim x19 = Rs_Mesh.Vertices.Add(p19)
        Dim x20 = Rs_Mesh.Vertices.Add(p20)
        Dim x21 = Rs_Mesh.Vertices.Add(p21)
        Dim x22 = Rs_Mesh.Vertices.Add(p22)
        Dim x23 = Rs_Mesh.Vertices.Add(p23)
        Dim x24 = Rs_Mesh.Vertices.Add(p24)
        Dim x25 = Rs_Mesh.Vertices.Add(p25)
        Dim x26 = Rs_Mesh.Vertices.Add(p26)
        Dim x27 = Rs_Mesh.Vertices.Add(p27)

        ' Corner order sets each face's normal direction. Reversing a face's corners flips its
        ' normal.
        Rs_Mesh.Faces.AddFace(x1, x9, x10, x2)
        ' Four-index AddFace calls make quads. Each shared edge must use the same two variables in
        ' both faces, or the faces do not connect there.
        Rs_Mesh.Faces.AddFace(x15, x16, x17, x23)
        Rs_Mesh.Faces.AddFace(x27, x25, x20, x23)
        Rs_Mesh.Faces.AddFace(x11, x12, x17, x20)
        Rs_Mesh.Faces.AddFace(x9, x2, x20, x18)
        Rs_Mesh.Faces.AddFace(x13, x21, x18, x9)
        Rs_Mesh.Faces.AddFace(x2, x6, x5, x1)
        Rs_Mesh.Faces.AddFace(x3, x4, x8, x7)
        Rs_Mesh.Faces.AddFace(x13, x9, x1, x5)
        Rs_Mesh.Faces.AddFace(x12, x16, x8, x4)
        Rs_Mesh.Faces.AddFace(x12, x4, x3, x11)
        Rs_Mesh.Faces.AddFace(x10, x11, x3, x2)
        Rs_Mesh.Faces.AddFace(x2, x3, x7, x6)
        Rs_Mesh.Faces.AddFace(x7, x15, x14, x6)
        Rs_Mesh.Faces.AddFace(x14, x13, x5, x6)
        Rs_Mesh.Faces.AddFace(x10, x9, x18, x19)
        Rs_Mesh.Faces.AddFace(x20, x11, x10, x19)
        Rs_Mesh.Faces.AddFace(x8, x16, x15, x7)
        Rs_Mesh.Faces.AddFace(x23, x22, x14, x15)
        Rs_Mesh.Faces.AddFace(x22, x21, x13, x14)
        Rs_Mesh.Faces.AddFace(x24, x18, x21, x26)
        Rs_Mesh.Faces.AddFace(x24, x25, x19, x18)
        Rs_Mesh.Faces.AddFace(x27, x26, x21, x22)
        Rs_Mesh.Faces.AddFace(x27, x25, x24, x26)
        ' Three-index calls make triangles that fill corners where three quads meet. For example,
        ' x16, x12, x17 shares edge 12–16 with face (x12, x16, x8, x4), edge 16–17 with (x15, x16,
        ' x17, x23) and edge 12–17 with (x11, x12, x17, x20).
        Rs_Mesh.Faces.AddFace(x16, x12, x17)
        Rs_Mesh.Faces.AddFace(x20, x23, x17)
        Rs_Mesh.Faces.AddFace(x25, x20, x19)
        Rs_Mesh.Faces.AddFace(x23, x27, x22)

        ' Normals are computed only after every face exists, because vertex normals are taken from
        ' the faces around each vertex.
        Rs_Mesh.Normals.ComputeNormals()
        ' Each of the 27 vertices appears in at least one face above. Compact therefore has no
        ' unreferenced vertex to drop, and the indices the faces use stay 0 to 26.
        Rs_Mesh.Compact()

        ' The mesh is only built and returned here. Nothing adds it to a document, so the caller
        ' must do that to display it.
        Return Rs_Mesh

    End Function

End Class
