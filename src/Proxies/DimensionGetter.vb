''' <summary>
''' Fifty-four classes, each with one shared Invoke that returns a single dimension property of a
''' Last, typed as the general Dimension. Each DimensionGetterNN reads the property that
''' DimensionSetterNN with the same number writes. Setters 01 to 35 take LinearDimension, 36 to 49
''' take AngularDimension and 50 to 54 take RadialDimension, so callers cast the returned Dimension
''' back to that type before using type-specific members. Passing Nothing as the Last raises a
''' NullReferenceException.
''' </summary>
Friend NotInheritable Class DimensionGetter01
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCHmACPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter02 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter02
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCHmACPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter03 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter03
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCHlACPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter04 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter04
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCHlACPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter05 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter05
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAmACPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter06 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter06
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAmACPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter07 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter07
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAlACPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter08 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter08
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAlACPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter09 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter09
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAmsCPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter10 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter10
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAmsCPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter11 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter11
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAlsCPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter12 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter12
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DCAlsCPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter13 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter13
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSAm
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter14 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter14
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSAmC1Cs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter15 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter15
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSAl
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter16 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter16
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSAlC1Cs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter17 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter17
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTmCSR
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter18 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter18
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTmCSRC1Cm
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter19 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter19
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSTm
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter20 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter20
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSR
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter21 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter21
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSRC1Cl
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter22 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter22
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSTl
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter23 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter23
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTaCSR
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter24 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter24
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTaCSRC1Cm
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter25 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter25
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTaCSRC1Cl
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter26 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter26
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSTa
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter27 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter27
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTCSFmsCPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter28 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter28
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTCSFmsCPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter29 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter29
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTCSFlsCPi
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter30 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter30
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTCSFlsCPs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter31 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter31
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSMm
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter32 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter32
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSMl
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter33 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter33
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSMmC1Cs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter34 writes, a LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter34
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DSMlC1Cs
    End Function
End Class

''' <summary>
''' Last linear pair; DimensionSetter35 writes a LinearDimension here.
''' </summary>
Friend NotInheritable Class DimensionGetter35
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DMmCSR
    End Function
End Class

''' <summary>
''' First angular pair; cast the result to AngularDimension for angular members.
''' </summary>
Friend NotInheritable Class DimensionGetter36
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACHmATop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter37 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter37
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACHlATop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter38 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter38
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACAmATop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter39 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter39
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACAlATop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter40 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter40
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACDpExtensionTop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter41 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter41
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DACHpExtensionTop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter42 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter42
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DAAmCTop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter43 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter43
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DAAmCBottom
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter44 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter44
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DAAlCTop
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter45 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter45
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DAAlCBottom
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter46 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter46
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTmCSsLineAngle
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter47 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter47
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTmCSExitAngle
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter48 writes, an AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter48
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSTheta
    End Function
End Class

''' <summary>
''' Last angular pair; DimensionSetter49 writes an AngularDimension here.
''' </summary>
Friend NotInheritable Class DimensionGetter49
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSsLineAngle
    End Function
End Class

''' <summary>
''' First radial pair; cast the result to RadialDimension for radial members.
''' </summary>
Friend NotInheritable Class DimensionGetter50
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTmCSRadius
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter51 writes, a RadialDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter51
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSThetaC1Cs
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter52 writes, a RadialDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter52
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlFilletRadLabel
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter53 writes, a RadialDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter53
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTlCSRadius
    End Function
End Class

''' <summary>
''' Reads what DimensionSetter54 writes, a RadialDimension.
''' </summary>
Friend NotInheritable Class DimensionGetter54
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Dimension
        Return o.DTaCSThetaC1Cs
    End Function
End Class
