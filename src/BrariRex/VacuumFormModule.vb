Imports Rhino
Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>Functions the vacuum form (VacuumForm) calls and that no file declares.</summary>
    Friend Module VacuumFormModule
        ' One of the items chosen from a list, the default marked; Nothing when the list is
        ' cancelled.
        Friend Function SelectFromList(items As String(), message As String, defaultItem As String) As String
            Return CStr(Rhino.UI.Dialogs.ShowListBox(String.Empty, message, items, defaultItem))
        End Function

        ' The two curves joined into one at the document's tolerance, their directions kept if
        ' asked; the first curve when they do not meet.
        Friend Function MergeCurves(doc As RhinoDoc, first As NurbsCurve, second As NurbsCurve, preserveDirection As Boolean) As NurbsCurve
            Dim joined As Curve() = Curve.JoinCurves(New Curve() {first, second}, doc.ModelAbsoluteTolerance, preserveDirection)
            If joined Is Nothing OrElse joined.Length = 0 Then Return first
            Return joined(0).ToNurbsCurve()
        End Function
    End Module
End Namespace
