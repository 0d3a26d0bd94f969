''' <summary>
''' Finish runs RunUpgrades(doc, scale) on the Last and returns its Boolean result.
''' </summary>
Friend NotInheritable Class LastFinisher
    Friend Shared Function Finish(o As Last, doc As Rhino.RhinoDoc, scale As Boolean) As Boolean
        Return o.RunUpgrades(doc, scale)
    End Function
End Class
