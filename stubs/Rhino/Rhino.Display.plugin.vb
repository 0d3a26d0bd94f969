' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.Display: a viewport's grid and axes.
Namespace Rhino.Display

    Public Partial Class RhinoViewport
        Public Property ConstructionGridVisible As Boolean = True
        Public Property ConstructionAxesVisible As Boolean = True
    End Class

End Namespace
