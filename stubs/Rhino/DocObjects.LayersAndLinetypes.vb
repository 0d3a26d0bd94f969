' Stand-in for RhinoCommon's document tables as the flattening (FlattenLast) uses them: layers found by full path, the
' default linetypes, purging an object and the message dialog.
Namespace Rhino.DocObjects.Tables
    Partial Public Class LayerTable
        ' A top-level layer's full path is its name.
        Public Function FindByFullPath(layerPath As String, notFoundReturnValue As Integer) As Integer
            Dim layer As Layer = FindName(layerPath)
            Return If(layer Is Nothing, notFoundReturnValue, layer.Index)
        End Function
    End Class

    Partial Public Class LinetypeTable
        ' The host's default linetypes come from its own files, which the stand-in has not: none
        ' are added.
        Public Function LoadDefaultLinetypes() As Integer
            Return 0
        End Function
    End Class

    Partial Public Class ObjectTable
        ' Purging deletes with no undo record; the stand-in keeps none anyway.
        Public Function Purge(objectId As Guid) As Boolean
            Return Delete(objectId, True)
        End Function
    End Class
End Namespace

Namespace Rhino.UI
    Partial Public NotInheritable Class Dialogs
        ' The message goes to the command line; the stand-in shows no window and answers OK.
        Public Shared Function ShowMessage(message As String, title As String) As System.Windows.Forms.DialogResult
            RhinoApp.WriteLine(title & ": " & message)
            Return System.Windows.Forms.DialogResult.OK
        End Function
    End Class
End Namespace
