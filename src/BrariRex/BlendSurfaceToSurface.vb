' Asks for a surface and a mating surface, then for a point near an edge of the mating surface,
' and finds which side of the mating surface lies nearest that point. It then adds isocurves of
' the mating surface to the document at evenly stepped parameters along that side, each once whole
' and once trimmed. Every curve is oriented so that it ends on the picked side.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("4f23d68d-7066-4668-966d-192c85f9b810")>
    Public Class BlendSurfaceToSurface
        Inherits Command

        Private Shared m_instance As BlendSurfaceToSurface

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As BlendSurfaceToSurface
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "podoblendsurfacetosurface"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If

            ' Both settings are made before the pending-edit check, so they hold even when the command
            ' stops there.
            BrariRexPlugIn.Instance.IsSuspended = False
            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

            ' The command stops with Failure while the document settings report an edit in
            ' progress.
            Dim isExpired As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
            If isExpired Then
                MsgBox("The license is not valid.", MsgBoxStyle.OkOnly, "BrariRex")
                Return Result.Failure
            End If

#Region "Declare"
            Dim srcObjRef As ObjRef = Nothing
            Dim matObjRef As ObjRef = Nothing
            Dim ptmatingsurface As Point3d
            Dim pu, pv As Double
            Dim BlendSurface As NurbsSurface
            Dim MatingSurface As NurbsSurface
            Dim blendtype As Rhino.Geometry.IsoStatus
            Dim isWest As Boolean
            Dim domain As Interval
#End Region

            ' Both selections use an object type filter read from the table.
            If RhinoGet.GetOneObject("Select the surface", False, CType(IntTable.GetInt(9), ObjectType), srcObjRef) <> Result.Success Then Return Result.Cancel
            doc.Objects.UnselectAll()
            If RhinoGet.GetOneObject("Select the mating surface", False, CType(IntTable.GetInt(9), ObjectType), matObjRef) <> Result.Success Then Return Result.Cancel
            doc.Views.Redraw()

            MatingSurface = matObjRef.Surface().ToNurbsSurface()
            doc.Objects.UnselectAll()
            doc.Views.Redraw()

            BlendSurface = srcObjRef.Surface().ToNurbsSurface()
            If RhinoGet.GetPoint("Pick a point near the edge", False, ptmatingsurface) <> Result.Success Then Return Result.Cancel
            doc.Views.Redraw()

            ' Get the surface's closest point to the ptMatingsurface point
            MatingSurface.ClosestPoint(ptmatingsurface, pu, pv)
            ' ClosestSide names the side nearest the parameters (pu, pv). West and East are the
            ' low and high u ends, and South and North are the low and high v ends.
            blendtype = MatingSurface.ClosestSide(pu, pv)
            isWest = blendtype = IsoStatus.West

            ' A West or East side is crossed by curves of constant v, so the steps run over the v
            ' domain. A North or South side uses the u domain.
            If isWest Then
                domain = MatingSurface.Domain(1)
            ElseIf blendtype = IsoStatus.East Then
                domain = MatingSurface.Domain(1)
            ElseIf blendtype = IsoStatus.North Then
                domain = MatingSurface.Domain(0)
            ElseIf blendtype = IsoStatus.South Then
                domain = MatingSurface.Domain(0)
            End If

            Dim c As Integer = 0
            Dim t As Double
            Dim isoCurve As Curve
            Do
                ' t moves linearly from T0 as c over a table value, so the steps are even, and how
                ' much of the domain they cover depends on that value.
                t = domain.T0 + c / IntTable.GetDouble(24) * (domain.T1 - domain.T0)
                If blendtype = IsoStatus.West Or blendtype = IsoStatus.East Then
                    isoCurve = MatingSurface.IsoCurve(0, t)
                Else
                    isoCurve = MatingSurface.IsoCurve(1, t)
                End If
                ' Unreversed, u curves run from West to East and v curves from South to North, so
                ' reversing only for South and West makes each curve end on the picked side.
                If blendtype = IsoStatus.South Or blendtype = IsoStatus.West Then
                    isoCurve.Reverse()
                End If

                doc.Objects.AddCurve(isoCurve)
                ' The removed length is a table-given share of each curve's own length, taken from
                ' the end that a table value selects.
                isoCurve = isoCurve.Trim(CType(IntTable.GetInt(4), CurveEnd), isoCurve.GetLength() * IntTable.GetDouble(2))
                doc.Objects.AddCurve(isoCurve)

                ' The counter runs from 0 through 10, so the loop adds eleven whole curves and
                ' eleven trimmed ones.
                c += 1
            Loop Until c > 10

            Return Result.Success
        End Function

    End Class
End Namespace
