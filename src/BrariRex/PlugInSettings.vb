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
End Class
End Namespace
