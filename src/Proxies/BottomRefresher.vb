''' <summary>
''' Refresh(o) recalculates the support linear multipliers, while Refresh(o, doc, cancel) commits
''' the object and returns a Boolean.
''' </summary>
Friend NotInheritable Class BottomRefresher
    Friend Shared Sub Refresh(o As Bottom)
        o.RecalculateSupportLinearMultipliers()
    End Sub
    ''' <summary>
    ''' Same CommitObject call as BottomEdgeRebuilder.Invoke.
    ''' </summary>
    Friend Shared Function Refresh(o As Bottom, doc As Rhino.RhinoDoc, cancel As Boolean) As Boolean
        Return o.CommitObject(doc, cancel)
    End Function
End Class
