''' <summary>
''' Runs OffsetToeStrain on an Insert against the given document.
''' </summary>
Friend NotInheritable Class ToeStrainOffsetter
    Friend Shared Sub Offset(o As Insert, doc As Rhino.RhinoDoc)
        o.OffsetToeStrain(doc)
    End Sub
End Class
