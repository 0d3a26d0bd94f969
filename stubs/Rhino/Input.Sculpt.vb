' Stand-in for the CAD host's API (RhinoCommon): the members Sculpt calls that the stand-in lacked:
' a list box's choice, clearing a getter's options, constraining a point pick to a mesh, a curve's
' crossings with a line, a mesh normal at a mesh point, culling repeated points and a sphere brep.
Imports Rhino.Geometry

Namespace Rhino.UI
    Partial Public NotInheritable Class Dialogs
        ''' <summary>The item the script's answer names; Enter keeps the selected item; no answer cancels (Nothing).</summary>
        Public Shared Function ShowListBox(title As String, message As String, items As IList, selectedItem As Object) As Object
            Dim text As String = Nothing
            If Not Rhino.Input.InputScript.TryNext(message, text) Then Return Nothing
            If text.Length = 0 Then Return selectedItem
            For Each item As Object In items
                If String.Equals(CStr(item), text, StringComparison.OrdinalIgnoreCase) Then Return item
            Next
            Return Nothing
        End Function
    End Class
End Namespace

Namespace Rhino.Input.Custom
    Partial Public MustInherit Class GetBaseClass
        Public Sub ClearCommandOptions()
            _options.Clear()
        End Sub
    End Class

    Partial Public Class GetPoint
        ''' <summary>The stand-in keeps the answer's point as it is (it does not project it onto the mesh).</summary>
        Public Function Constrain(mesh As Mesh, allowPickingPointOffObject As Boolean) As Boolean
            Return mesh IsNot Nothing
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry.Intersect
    Partial Public NotInheritable Class Intersection
        ''' <summary>Where the curve meets the line: as CurveCurve with the line as a curve.</summary>
        Public Shared Function CurveLine(curve As Curve, line As Line, tolerance As Double, overlapTolerance As Double) As CurveIntersections
            Return CurveCurve(curve, New LineCurve(line), tolerance, overlapTolerance)
        End Function
    End Class
End Namespace

Namespace Rhino.Geometry
    Partial Public Class Mesh
        ''' <summary>The unit normal of the face the mesh point lies on.</summary>
        Public Function NormalAt(meshPoint As MeshPoint) As Vector3d
            Dim f As MeshFace = m_faces(meshPoint.FaceIndex)
            Dim a As Point3d = m_vertices(f.A)
            Dim n As Vector3d = Vector3d.CrossProduct(CType(m_vertices(f.B), Point3d) - a, CType(m_vertices(f.C), Point3d) - a)
            n.Unitize()
            Return n
        End Function
    End Class

    Partial Public Class Brep
        ''' <summary>A sphere's brep is surface modelling only the CAD system does: the stand-in gives none.</summary>
        Public Shared Function CreateFromSphere(sphere As Sphere) As Brep
            Return Nothing
        End Function
    End Class
End Namespace
