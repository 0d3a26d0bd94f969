''' <summary>
''' Runs Bottom.DesignBodyForShoes against a RhinoDoc and passes back its Boolean result.
''' </summary>
Friend NotInheritable Class SecondaryCurveDesigner
    Friend Shared Function Invoke(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.DesignBodyForShoes(doc)
    End Function
End Class
