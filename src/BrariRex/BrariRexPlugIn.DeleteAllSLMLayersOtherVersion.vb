' Removes a fixed set of plug-in layers from a Rhino document, then redraws the views. Each layer
' is looked up by name in the document's layer table and deleted in quiet mode. The names come
' from constants on BrariRex, and some are built by appending a suffix, so this list must match
' the names used wherever those layers are created. Nothing is reported back: every Delete result
' is discarded and the function returns Nothing.
Imports System
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.PlugIns
Imports Rhino.DocObjects
Imports Rhino.Input.Custom
Imports Rhino.UI

Namespace BrariRex
Partial Public Class BrariRexPlugIn

    Inherits Rhino.PlugIns.PlugIn

#Region "DELETE LAYERS"

    Public Function DeleteAllSLMLayers(CurrentDoc As RhinoDoc) As Object

        Dim LayerTable As Rhino.DocObjects.Tables.LayerTable = CurrentDoc.Layers

        ' Each call passes the FindName result straight to Delete and ignores the Boolean it
        ' returns, so a layer that is missing or can't be deleted is skipped without notice; True
        ' asks Delete to run quietly instead of prompting the user.
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sBoundingBox), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sAlignPlanes), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sInternalSupportTemplate), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sInternalStructures), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sAllNetworkChannels), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sMeshElements), True)
        ' This name is the resin channel constant followed by the thickness stored under that same
        ' key in asMaterialThicknesses, so it matches only a layer created with the thickness
        ' currently held there.
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sResinChannels & SharedVariables.asMaterialThicknesses(BrariRex.sResinChannels)), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sResinChannels & "_NF"), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sBoundaryPolyline), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sBoundaryPolyline & "_NF"), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sLeftoverChannel), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sOpenExtremities), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sOpenExtremities & "_NF"), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sOuterBorder), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sInnerBorder), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sVolumeEstimationLayer), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sVolumeEstimationLayer & "_NF"), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sForExport), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sForCurves), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sForSurfaces), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sForPolysurfaces), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sOuterRail), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sRimChannel), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sFirstLayerHeight), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sNonFittingDataLayer), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sMainSketch), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName(BrariRex.sChannel), True)
        LayerTable.Delete(CurrentDoc.Layers.FindName("Annotations"), True)

        ' The redraw comes after the whole list is processed, so the viewports show all the
        ' deletions at once.
        CurrentDoc.Views.Redraw()
        CurrentDoc.Views.Redraw()
        Return Nothing

    End Function

#End Region

End Class
End Namespace
