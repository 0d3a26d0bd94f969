' Members of DocumentSettings that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class DocumentSettings
    ' Part #41 (orthotics): as the gaze and flatten commands (CommandEvents) name them.
    Public Function CloseDocument() As Boolean
        Return CurrentlyEditing
    End Function
    Public Function SettingsAttributes() As Object
        Return LastAttributes
    End Function
    Public Function SettingsBottomAttribute() As Object
        Return SupportAttributes
    End Function
    Public Function SettingsInsertAttributes() As Object
        Return InsertAttributes
    End Function
    Public Property IsUpdating As Boolean
    Public Property ManualMode As Boolean
    Public Property ExportEnabled As Boolean
    Public Property SplitUsingModel As Boolean
    Public Property LayoutRotation As Double
End Class
