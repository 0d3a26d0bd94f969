' The functions VacuumForm calls unqualified that no file declares (DESIGN.md "Members that exist
' nowhere"): a choice from a list, and two curves merged into one.
Imports Rhino
Imports Rhino.Geometry

Namespace BrariRex
    Friend Module VacuumFormSteps
        ''' <summary>The item chosen from the list (Enter keeps the default); Nothing when cancelled.</summary>
        Friend Function SelectFromList(items As String(), prompt As String, defaultItem As String) As String
            Return CStr(Rhino.UI.Dialogs.ShowListBox(prompt, prompt, items, defaultItem))
        End Function

        ''' <summary>The two curves joined within the document's tolerance; the first joined curve, or Nothing.</summary>
        Friend Function MergeCurves(doc As RhinoDoc, first As NurbsCurve, second As NurbsCurve, preserveDirection As Boolean) As Curve
            Dim joined As Curve() = Curve.JoinCurves(New Curve() {first, second}, doc.ModelAbsoluteTolerance, preserveDirection)
            Return If(joined IsNot Nothing AndAlso joined.Length > 0, joined(0), Nothing)
        End Function
    End Module
End Namespace
