' Members of DocumentSettings that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class DocumentSettings
    ' Part #42 (joints, pins and the parts of a shoe)
    ''' <summary>Whether the document is locked for editing (CurrentlyEditing).</summary>
    Public Property IsLocked As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property

    Public Property Attributes As ObjectAttributes = New ObjectAttributes()
End Class
