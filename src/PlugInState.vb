Imports Rhino
Imports Rhino.DocObjects

''' <summary>
''' The plug-in's working state in the document: the objects each drawing tool has added, and the
''' three guide objects that stay in place when the document is cleared.
''' </summary>
Friend NotInheritable Class PlugInState
    Public Shared ReadOnly Property Instance As New PlugInState()

    Public ReadOnly Property OutlineTool As New ToolObjects()
    Public ReadOnly Property ContourTool As New ToolObjects()
    Public ReadOnly Property SectionTool As New ToolObjects()
    Public ReadOnly Property GuideObjects As New GuideObjectIds()

    ' The plug-in's active model and design view, and the foot's side, as the 2D foot import reads them.
    Public ReadOnly Property DocumentSettings As DocumentSettings
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
        End Get
    End Property
    Public ReadOnly Property Last As Last
        Get
            Return BrariRex.BrariRexPlugIn.Instance.LastActive
        End Get
    End Property
    Public ReadOnly Property DesignView As Rhino.Display.RhinoView
        Get
            Return BrariRex.BrariRexPlugIn.Instance.PerspectiveView
        End Get
    End Property
    Public ReadOnly Property RightFoot As New FootSideChoice()

    ''' <summary>The right-foot choice: checked when the active foot is not a left one.</summary>
    Friend NotInheritable Class FootSideChoice
        Public ReadOnly Property Checked As Boolean
            Get
                Return Not BrariRex.BrariRexPlugIn.Instance.ForefootActive.IsLeft
            End Get
        End Property
    End Class

    ''' <summary>Ids of the objects one tool has added to the document.</summary>
    Friend NotInheritable Class ToolObjects
        Public ReadOnly Property Ids As New List(Of Guid)

        ' Deletes the tool's objects from the document and forgets them.
        Public Sub Reset(doc As RhinoDoc)
            For Each id As Guid In Ids
                doc.Objects.Delete(id, True)
            Next
            Ids.Clear()
        End Sub
    End Class

    ''' <summary>Ids of the three guide objects.</summary>
    Friend NotInheritable Class GuideObjectIds
        Public Property FirstId As Guid
        Public Property SecondId As Guid
        Public Property ThirdId As Guid

        ' Forgets the ids of guide objects that are no longer in the document.
        Public Sub Reset(doc As RhinoDoc)
            If doc.Objects.Find(FirstId) Is Nothing Then FirstId = Guid.Empty
            If doc.Objects.Find(SecondId) Is Nothing Then SecondId = Guid.Empty
            If doc.Objects.Find(ThirdId) Is Nothing Then ThirdId = Guid.Empty
        End Sub
    End Class
End Class
