Friend NotInheritable Class SingletonSlot020
    Friend Shared Function ahta(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
    Friend Shared Function AddSurface(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
End Class
Friend NotInheritable Class SingletonSlot057
    Friend Shared Function Convert(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function GetValue(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function Invoke(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function ToText(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function ToValue(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class
Friend NotInheritable Class SingletonSlot069
    Friend Shared Function Combine(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Convert(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function GetValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Invoke(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function ToValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
End Class
Friend NotInheritable Class SingletonSlot055
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowControlPointSpacingDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowLinearDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot062
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowRadialDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowControlPointSpacingDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot067
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowSurfacesWhenUpdating
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAngularDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot071
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowLinearDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowRadialDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot213
    Friend Shared Sub Apply(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
    Friend Shared Sub SetValue(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
End Class
Friend NotInheritable Class SingletonSlot072
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowAngularDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAnnotationDimensions
    End Function
End Class
Friend NotInheritable Class SingletonSlot174
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TopEdgeID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot175
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HProfileCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot176
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HContactCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot177
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot178
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.A1CSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot179
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.A2CSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot180
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.A3CSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot181
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.MlCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot182
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.MmCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot183
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot184
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TProfileCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot185
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Spine
    End Function
End Class
Friend NotInheritable Class SingletonSlot186
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.SpineID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot187
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.SandalBottomProfileID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot188
    Friend Shared Function [Get](l As Last) As Double
        Return l.ChopToeAngle
    End Function
End Class
Friend NotInheritable Class SingletonSlot189
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.ChopToeBox = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot190
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
    Friend Shared Function GetCutter(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
End Class
Friend NotInheritable Class SingletonSlot191
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.BLSubDBrep = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLTrimmedByOrthoticSubDBrep = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot192
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BLSubDBrep
    End Function
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLTrimmedByOrthoticSubDBrep
    End Function
End Class
Friend NotInheritable Class SingletonSlot194
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.BLIASubDBrep = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIATrimmedByOrthoticSubDBrep = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot195
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BLIASubDBrep
    End Function
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIATrimmedByOrthoticSubDBrep
    End Function
End Class
Friend NotInheritable Class SingletonSlot196
    Friend Shared Sub Store(o As Insert, value As List(Of Guid))
        o.InsertBodyModifiersIDs = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot197
    Friend Shared Function [Get](o As Insert) As List(Of Guid)
        Return o.InsertBodyModifiersIDs
    End Function
End Class
Friend NotInheritable Class SingletonSlot198
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.InsertTopID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot199
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.InsertTopSubDID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot193
    Friend Shared Sub Show(conduit As PreviewModule.PreviewConduitClass, geometry As Rhino.Geometry.GeometryBase, layerType As String, color As System.Drawing.Color)
        conduit.AddPreviewObject(geometry, layerType, color)
    End Sub
End Class
Friend NotInheritable Class SingletonSlot025
    Friend Shared Function CreateSection(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Mesh.CreateContourCurves(mesh, plane)(0)
    End Function
End Class
Friend NotInheritable Class SingletonSlot024
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanOutline = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot026
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionHProfile = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot027
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionHContact = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot028
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionH = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot029
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionA1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot030
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionA2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot031
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionA3 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot032
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionMl = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot033
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionMm = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot034
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionT = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot035
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionHContact = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot036
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionH = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot037
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionA1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot038
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionA2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot039
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionA3 = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot040
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionMl = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot041
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionMm = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot042
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionT = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot003
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgePosterior
    End Function
End Class
Friend NotInheritable Class SingletonSlot004
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DGrooveDepth = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot005
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DGrooveDepth
    End Function
End Class
Friend NotInheritable Class SingletonSlot006
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DMedialGroove1Length = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot007
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DMedialGroove1Length
    End Function
End Class
Friend NotInheritable Class SingletonSlot008
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.RadialDimension)
        o.DLateralGroove1Length = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot009
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DLateralGroove1Length
    End Function
End Class
Friend NotInheritable Class SingletonSlot010
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.MedialGroove1Start = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot013
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.LateralGroove1Start = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot011
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMedialGroove1Start = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot012
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMedialGroove1Start
    End Function
End Class
Friend NotInheritable Class SingletonSlot014
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DLateralGroove1Start = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot015
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DLateralGroove1Start
    End Function
End Class
Friend NotInheritable Class SingletonSlot016
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DSandalToeThickness = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot017
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DSandalToeThickness
    End Function
End Class
Friend NotInheritable Class SingletonSlot018
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DSandalThickness = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot019
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DSandalThickness
    End Function
End Class
