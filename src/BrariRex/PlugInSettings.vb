Imports Rhino.DocObjects

Namespace BrariRex
''' <summary>
''' The plug-in's settings: the host's persistent settings with the display and dimension settings.
''' </summary>
Public Class PlugInSettings
    Inherits Rhino.PersistentSettings

    Public Property RenderedMode As Boolean
    Public Property ViewNames As String()
    Public Property ModelDimensionAttributes As ObjectAttributes
    Public Property ProjectDimensionAttributes As ObjectAttributes
    Public Property ItemDimensionAttributes As ObjectAttributes

    ''' <summary>Whether the document is locked for editing (its settings' CurrentlyEditing).</summary>
    Public ReadOnly Property Locked As Boolean
        Get
            Return BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing
        End Get
    End Property

    ''' <summary>Whether a bottom has been built (the active bottom has a body).</summary>
    Public ReadOnly Property BottomAdded As Boolean
        Get
            Dim b As Bottom = BrariRexPlugIn.Instance.BottomActive
            Return b IsNot Nothing AndAlso b.Exists()
        End Get
    End Property

    ''' <summary>The plug-in's settings read where a command takes them as the document's settings.</summary>
    Public Shared Widening Operator CType(settings As PlugInSettings) As DocumentSettings
        Return BrariRexPlugIn.Instance.CurrentDocumentSettings
    End Operator
End Class
End Namespace
