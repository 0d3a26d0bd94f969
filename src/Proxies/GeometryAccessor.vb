''' <summary>
''' Twenty-three numbered classes each expose one dimension annotation stored on an Insert through a
''' static GetValue, so callers pick a member by class number rather than by name. Most return
''' LinearDimension, while GeometryAccessor09, 10 and 19 return AngularDimension. Each GetValue
''' dereferences o without a check, so passing Nothing raises NullReferenceException. None of them
''' assigns anything.
''' </summary>
Friend NotInheritable Class GeometryAccessor01
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmHeight
    End Function
End Class
''' <summary>
''' Classes 01 through 10 read the members whose names start with DMm, in this order: the m height,
''' the l height, the center offset and the depth, followed by inner and outer pairs and then
''' angles.
''' </summary>
Friend NotInheritable Class GeometryAccessor02
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlHeight
    End Function
End Class
Friend NotInheritable Class GeometryAccessor03
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSCenterOffset
    End Function
End Class
Friend NotInheritable Class GeometryAccessor04
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmDepth
    End Function
End Class
Friend NotInheritable Class GeometryAccessor05
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmCPInner
    End Function
End Class
''' <summary>
''' Classes 05 to 08 come in inner and outer pairs, first for the m side and then for the l side;
''' classes 15 to 18 follow the same pattern.
''' </summary>
Friend NotInheritable Class GeometryAccessor06
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmCPOuter
    End Function
End Class
Friend NotInheritable Class GeometryAccessor07
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlCPInner
    End Function
End Class
Friend NotInheritable Class GeometryAccessor08
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSlCPOuter
    End Function
End Class
''' <summary>
''' GeometryAccessor09 and 10 switch to AngularDimension, so code typed for LinearDimension cannot
''' take their result.
''' </summary>
Friend NotInheritable Class GeometryAccessor09
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMmCSmAngle
    End Function
End Class
Friend NotInheritable Class GeometryAccessor10
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMmCSlAngle
    End Function
End Class
''' <summary>
''' Classes 11 to 19 repeat the sequence of 01 to 09 over the DT members, one for one and in the
''' same order.
''' </summary>
Friend NotInheritable Class GeometryAccessor11
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmHeight
    End Function
End Class
Friend NotInheritable Class GeometryAccessor12
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlHeight
    End Function
End Class
Friend NotInheritable Class GeometryAccessor13
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSCenterOffset
    End Function
End Class
Friend NotInheritable Class GeometryAccessor14
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTDepth
    End Function
End Class
Friend NotInheritable Class GeometryAccessor15
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmCPInner
    End Function
End Class
Friend NotInheritable Class GeometryAccessor16
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmCPOuter
    End Function
End Class
Friend NotInheritable Class GeometryAccessor17
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlCPInner
    End Function
End Class
Friend NotInheritable Class GeometryAccessor18
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlCPOuter
    End Function
End Class
''' <summary>
''' GeometryAccessor19 is the only angular accessor in the DT run.
''' </summary>
Friend NotInheritable Class GeometryAccessor19
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTCSmAngle
    End Function
End Class
''' <summary>
''' The last four classes each return a depth dimension; 21 reads DMlDepth, which sits between the
''' A1 and A2 depths.
''' </summary>
Friend NotInheritable Class GeometryAccessor20
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1Depth
    End Function
End Class
Friend NotInheritable Class GeometryAccessor21
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlDepth
    End Function
End Class
Friend NotInheritable Class GeometryAccessor22
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2Depth
    End Function
End Class
Friend NotInheritable Class GeometryAccessor23
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA3Depth
    End Function
End Class
