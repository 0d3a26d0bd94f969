' The point helpers RestoreFromDocument (Last.RestoreFromDocument.vb) moves the last's construction points with, which
' no file declares.
Imports Rhino.Geometry

''' <summary>How a point follows a transform: all of it, or only its move.</summary>
Public Enum VectorTransform
    Translate
    Transform
End Enum

Friend Module VBSUtil
    ''' <summary>The point under the transform: transformed whole, or moved by its translation only.</summary>
    Friend Function Point3dAdd(point As Point3d, xform As Transform, mode As VectorTransform) As Point3d
        If mode = VectorTransform.Transform Then
            point.Transform(xform)
            Return point
        End If
        Return point + New Vector3d(xform.M03, xform.M13, xform.M23)
    End Function
End Module

''' <summary>Where a last's solid stands in the document against where the last keeps it.</summary>
Friend Module ConstructionStage
    ''' <summary>The move from the active last's stored solid to the document object's geometry (their box centres).</summary>
    Friend Function GetTransform(obj As Rhino.DocObjects.RhinoObject) As Transform
        Dim stored As Brep = BrariRex.BrariRexPlugIn.Instance.LastActive.BLS
        If obj Is Nothing OrElse stored Is Nothing Then Return Transform.Identity
        Return Transform.Translation(obj.Geometry.GetBoundingBox(False).Center - stored.GetBoundingBox(False).Center)
    End Function
End Module
