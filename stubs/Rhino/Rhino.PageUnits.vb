' Stand-in of the host's API (RhinoCommon): the document's page unit system, read by the main form's unit check.
Namespace Rhino
    Partial Public Class RhinoDoc
        Public Property PageUnitSystem As UnitSystem = UnitSystem.Millimeters
    End Class
End Namespace
