''' <summary>
''' unInch is the factor that converts the active document's model units to inches: millimetres give
''' 1/25.4, about 0.0394.
''' </summary>
Friend NotInheritable Class Config
    Friend Shared ReadOnly Property unInch As Double
        Get
            Return Rhino.RhinoMath.UnitScale(Rhino.RhinoDoc.ActiveDoc.ModelUnitSystem, Rhino.UnitSystem.Inches)
        End Get
    End Property
End Class
