' Stand-in for RhinoCommon's RhinoDoc.Save: a document with a file path counts as saved (no longer modified); one without cannot be saved.
Namespace Rhino

    Public Partial Class RhinoDoc
        Public Function Save() As Boolean
            If Path = "" Then Return False
            Modified = False
            Return True
        End Function
    End Class

End Namespace
