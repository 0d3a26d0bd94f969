''' <summary>
''' Wraps twelve Insert build and annotation routines as separate static Run entry points, each
''' taking the Insert and the Rhino document. Every Run forwards straight to one Insert method and
''' returns that method's Boolean unchanged, so success and failure are decided entirely inside
''' Insert. The classes share no state, and the numbering enforces no order; any sequence between
''' steps lies with the caller.
''' </summary>
Friend NotInheritable Class OptionStep01
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.DrawCurveDimensions(doc)
    End Function
End Class
''' <summary>
''' Brep dimension step, the sibling of OptionStep01's curve dimensions.
''' </summary>
Friend NotInheritable Class OptionStep02
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.DrawBrepDimensions(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep03
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildProfileGeometry(doc)
    End Function
End Class
''' <summary>
''' Alternate-profile counterpart of OptionStep03.
''' </summary>
Friend NotInheritable Class OptionStep04
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildAlternateProfileGeometry(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep05
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildFeatures(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep06
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildRibbonSolid(doc)
    End Function
End Class
''' <summary>
''' Mirrored counterpart of OptionStep06's ribbon solid.
''' </summary>
Friend NotInheritable Class OptionStep07
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildMirroredRibbonSolid(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep08
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildGeometry(doc)
    End Function
End Class
''' <summary>
''' Alternate counterpart of OptionStep08.
''' </summary>
Friend NotInheritable Class OptionStep09
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildAlternateGeometry(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep10
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.CreateLinearDimension(doc)
    End Function
End Class
''' <summary>
''' Like steps 10 and 12, this step calls one of Insert's Create methods.
''' </summary>
Friend NotInheritable Class OptionStep11
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.CreateAnnotationObjects(doc)
    End Function
End Class
Friend NotInheritable Class OptionStep12
    Friend Shared Function Run(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.CreateCurveObjects(doc)
    End Function
End Class
