''' <summary>
''' Fifty-four classes, each with one shared Invoke that assigns its value to a single dimension
''' property of a Last. DimensionGetterNN with the same number reads that property back, typed only
''' as Dimension. The parameter type limits what can be written, checked at compile time: 01 to 35
''' accept LinearDimension, 36 to 49 accept AngularDimension and 50 to 54 accept RadialDimension. A
''' Nothing Last raises a NullReferenceException before anything is assigned.
''' </summary>
Friend NotInheritable Class DimensionSetter01
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHmACPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCHmACPs; DimensionGetter02 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter02
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHmACPs = value
    End Sub
End Class

''' <summary>
''' Assigns DCHlACPi; DimensionGetter03 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter03
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlACPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCHlACPs; DimensionGetter04 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter04
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlACPs = value
    End Sub
End Class

''' <summary>
''' Assigns DCAmACPi; DimensionGetter05 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter05
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmACPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCAmACPs; DimensionGetter06 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter06
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmACPs = value
    End Sub
End Class

''' <summary>
''' Assigns DCAlACPi; DimensionGetter07 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter07
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlACPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCAlACPs; DimensionGetter08 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter08
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlACPs = value
    End Sub
End Class

''' <summary>
''' Assigns DCAmsCPi; DimensionGetter09 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter09
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmsCPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCAmsCPs; DimensionGetter10 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter10
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmsCPs = value
    End Sub
End Class

''' <summary>
''' Assigns DCAlsCPi; DimensionGetter11 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter11
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlsCPi = value
    End Sub
End Class

''' <summary>
''' Assigns DCAlsCPs; DimensionGetter12 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter12
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlsCPs = value
    End Sub
End Class

''' <summary>
''' Assigns DSAm; DimensionGetter13 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter13
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSAm = value
    End Sub
End Class

''' <summary>
''' Assigns DSAmC1Cs; DimensionGetter14 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter14
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSAmC1Cs = value
    End Sub
End Class

''' <summary>
''' Assigns DSAl; DimensionGetter15 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter15
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSAl = value
    End Sub
End Class

''' <summary>
''' Assigns DSAlC1Cs; DimensionGetter16 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter16
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSAlC1Cs = value
    End Sub
End Class

''' <summary>
''' Assigns DTmCSR; DimensionGetter17 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter17
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTmCSR = value
    End Sub
End Class

''' <summary>
''' Assigns DTmCSRC1Cm; DimensionGetter18 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter18
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTmCSRC1Cm = value
    End Sub
End Class

''' <summary>
''' Assigns DSTm; DimensionGetter19 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter19
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSTm = value
    End Sub
End Class

''' <summary>
''' Assigns DTlCSR; DimensionGetter20 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter20
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTlCSR = value
    End Sub
End Class

''' <summary>
''' Assigns DTlCSRC1Cl; DimensionGetter21 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter21
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTlCSRC1Cl = value
    End Sub
End Class

''' <summary>
''' Assigns DSTl; DimensionGetter22 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter22
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSTl = value
    End Sub
End Class

''' <summary>
''' Assigns DTaCSR; DimensionGetter23 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter23
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTaCSR = value
    End Sub
End Class

''' <summary>
''' Assigns DTaCSRC1Cm; DimensionGetter24 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter24
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTaCSRC1Cm = value
    End Sub
End Class

''' <summary>
''' Assigns DTaCSRC1Cl; DimensionGetter25 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter25
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTaCSRC1Cl = value
    End Sub
End Class

''' <summary>
''' Assigns DSTa; DimensionGetter26 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter26
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSTa = value
    End Sub
End Class

''' <summary>
''' Assigns DTCSFmsCPi; DimensionGetter27 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter27
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTCSFmsCPi = value
    End Sub
End Class

''' <summary>
''' Assigns DTCSFmsCPs; DimensionGetter28 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter28
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTCSFmsCPs = value
    End Sub
End Class

''' <summary>
''' Assigns DTCSFlsCPi; DimensionGetter29 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter29
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTCSFlsCPi = value
    End Sub
End Class

''' <summary>
''' Assigns DTCSFlsCPs; DimensionGetter30 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter30
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTCSFlsCPs = value
    End Sub
End Class

''' <summary>
''' Assigns DSMm; DimensionGetter31 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter31
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSMm = value
    End Sub
End Class

''' <summary>
''' Assigns DSMl; DimensionGetter32 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter32
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSMl = value
    End Sub
End Class

''' <summary>
''' Assigns DSMmC1Cs; DimensionGetter33 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter33
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSMmC1Cs = value
    End Sub
End Class

''' <summary>
''' Assigns DSMlC1Cs; DimensionGetter34 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter34
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSMlC1Cs = value
    End Sub
End Class

''' <summary>
''' Last setter taking LinearDimension; DimensionGetter35 reads DMmCSR.
''' </summary>
Friend NotInheritable Class DimensionSetter35
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DMmCSR = value
    End Sub
End Class

''' <summary>
''' First setter taking AngularDimension; earlier numbers take LinearDimension.
''' </summary>
Friend NotInheritable Class DimensionSetter36
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHmATop = value
    End Sub
End Class

''' <summary>
''' Assigns DACHlATop; DimensionGetter37 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter37
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHlATop = value
    End Sub
End Class

''' <summary>
''' Assigns DACAmATop; DimensionGetter38 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter38
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACAmATop = value
    End Sub
End Class

''' <summary>
''' Assigns DACAlATop; DimensionGetter39 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter39
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACAlATop = value
    End Sub
End Class

''' <summary>
''' Assigns DACDpExtensionTop; DimensionGetter40 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter40
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACDpExtensionTop = value
    End Sub
End Class

''' <summary>
''' Assigns DACHpExtensionTop; DimensionGetter41 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter41
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHpExtensionTop = value
    End Sub
End Class

''' <summary>
''' Assigns DAAmCTop; DimensionGetter42 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter42
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAAmCTop = value
    End Sub
End Class

''' <summary>
''' Assigns DAAmCBottom; DimensionGetter43 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter43
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAAmCBottom = value
    End Sub
End Class

''' <summary>
''' Assigns DAAlCTop; DimensionGetter44 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter44
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAAlCTop = value
    End Sub
End Class

''' <summary>
''' Assigns DAAlCBottom; DimensionGetter45 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter45
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAAlCBottom = value
    End Sub
End Class

''' <summary>
''' Assigns DTmCSsLineAngle; DimensionGetter46 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter46
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DTmCSsLineAngle = value
    End Sub
End Class

''' <summary>
''' Assigns DTmCSExitAngle; DimensionGetter47 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter47
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DTmCSExitAngle = value
    End Sub
End Class

''' <summary>
''' Assigns DTlCSTheta; DimensionGetter48 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter48
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DTlCSTheta = value
    End Sub
End Class

''' <summary>
''' Last setter taking AngularDimension; DimensionGetter49 reads DTlCSsLineAngle.
''' </summary>
Friend NotInheritable Class DimensionSetter49
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DTlCSsLineAngle = value
    End Sub
End Class

''' <summary>
''' First setter taking RadialDimension; 36 to 49 take AngularDimension.
''' </summary>
Friend NotInheritable Class DimensionSetter50
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTmCSRadius = value
    End Sub
End Class

''' <summary>
''' Assigns DTlCSThetaC1Cs; DimensionGetter51 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter51
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTlCSThetaC1Cs = value
    End Sub
End Class

''' <summary>
''' Assigns DTlFilletRadLabel; DimensionGetter52 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter52
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTlFilletRadLabel = value
    End Sub
End Class

''' <summary>
''' Assigns DTlCSRadius; DimensionGetter53 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter53
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTlCSRadius = value
    End Sub
End Class

''' <summary>
''' Assigns DTaCSThetaC1Cs; DimensionGetter54 returns it as Dimension.
''' </summary>
Friend NotInheritable Class DimensionSetter54
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTaCSThetaC1Cs = value
    End Sub
End Class
