' Members of DocumentSettings that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class DocumentSettings
    ' Part #38 (commands that change the last)
    ' The state a command refuses to run in, under the names of the other versions (as
    ' SingletonHolder477 reads it).
    Public Property IsRestricted As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    Public Property MorphActive As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    Public Property IsLocked As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    Public Property IsEmpty As Boolean
        Get
            Return CurrentlyEditing
        End Get
        Set(value As Boolean)
            CurrentlyEditing = value
        End Set
    End Property
    ' DrawClippingPlanes: its mode is the panel's clipping-plane name; its reference is the plane and
    ' the objects being edited.
    Public Property ClippingMode As String
        Get
            Return ClippingPlaneName
        End Get
        Set(value As String)
            ClippingPlaneName = value
        End Set
    End Property
    Public Property ReferenceObjects As List(Of String)
        Get
            Return ObjectsBeingEdited
        End Get
        Set(value As List(Of String))
            ObjectsBeingEdited = value
        End Set
    End Property
    Public Property ReferencePlane As Plane
        Get
            Return PlaneBeingEdited
        End Get
        Set(value As Plane)
            PlaneBeingEdited = value
        End Set
    End Property
    ' AddThongSlot: the attributes of the last's object it adds.
    Public Property Attributes As Object
        Get
            Return LastAttributes
        End Get
        Set(value As Object)
            LastAttributes = value
        End Set
    End Property
End Class
