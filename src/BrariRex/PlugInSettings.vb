Imports Rhino.DocObjects

Namespace BrariRex
''' <summary>
''' The plug-in's settings: the host's persistent settings with the display and dimension settings.
''' </summary>
Public Class PlugInSettings
    Inherits Rhino.PersistentSettings

    Public Property RenderedMode As Boolean
    ' The host's views, in the order a new document makes them; the plug-in works in the first
    ' (PopulatePerspectiveView).
    Public Property ViewNames As String() = {"Top", "Front", "Right", "Perspective"}
    Public Property ModelDimensionAttributes As ObjectAttributes
    Public Property ProjectDimensionAttributes As ObjectAttributes
    Public Property ItemDimensionAttributes As ObjectAttributes

    ''' <summary>Whether the document is locked for editing (its settings' CurrentlyEditing).</summary>
    Public ReadOnly Property Locked As Boolean
        Get
            Return BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
        End Get
    End Property

    ' VacuumForm: whether a bottom has been added, which stops the vacuum form.
    Public Property BottomAdded As Boolean
End Class
End Namespace
