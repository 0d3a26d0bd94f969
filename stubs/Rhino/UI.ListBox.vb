' Stand-in for RhinoCommon's list-box dialog: the choice is the next answer of the host's input script, taken when it is
' one of the items; any other answer, or none, is a cancel (Nothing).
Namespace Rhino.UI
    Partial Public NotInheritable Class Dialogs
        Public Shared Function ShowListBox(title As String, message As String, items As IList) As Object
            Dim answer As String = Nothing
            If Not Rhino.Input.InputScript.TryNext(message, answer) Then Return Nothing
            For Each item As Object In items
                If String.Equals(CStr(item), answer, StringComparison.Ordinal) Then Return item
            Next
            Return Nothing
        End Function
    End Class
End Namespace
