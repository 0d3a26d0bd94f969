' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #42 (joints, pins and the parts of a shoe)
    ''' <summary>The last's Brep (BL).</summary>
    Public Property Brep As Brep
        Get
            Return BL
        End Get
        Set(value As Brep)
            BL = value
        End Set
    End Property

    ''' <summary>Whether the last is mirrored (Mirrored).</summary>
    Public Property IsMirrored As Boolean
        Get
            Return Mirrored
        End Get
        Set(value As Boolean)
            Mirrored = value
        End Set
    End Property

    ''' <summary>The bottom centreline (CBL).</summary>
    Public Property BottomCurve As Curve
        Get
            Return CBL
        End Get
        Set(value As Curve)
            CBL = If(value Is Nothing, Nothing, value.ToNurbsCurve())
        End Set
    End Property

    ''' <summary>The centreline (CCL).</summary>
    Public Property CenterCurve As Curve
        Get
            Return CCL
        End Get
        Set(value As Curve)
            CCL = If(value Is Nothing, Nothing, value.ToNurbsCurve())
        End Set
    End Property

    Public Property IsFlattened As Boolean
    Public Property FlattenedBrep As Brep
    Public Property MirroredBrep As Brep
    Public Property MirroredFlattenedBrep As Brep
End Class
