''' <summary>
''' Gathers many sealed classes whose shared methods each do one small step: add a surface to a
''' Rhino object table, round a number, read or write a DocumentSettings property, read or write a
''' property of Insert or Last, take a section through a mesh, pass geometry to a preview conduit,
''' or run one Insert method with a document and a flag. No class has fields, so every value comes
''' in through parameters and goes straight to the target object or back to the caller. Several
''' classes offer one operation under more than one method name, and in most of them those names
''' make the same call. Beyond plain forwarding, the only logic is the rounding and the mesh-section
''' helper, which keeps just the first contour curve it gets.
''' </summary>
Friend NotInheritable Class SingletonSlot020
    ''' <summary>
    ''' Adds the surface with the given attributes through ObjectTable.AddSurface and returns the
    ''' Guid the table reports for the new object. AddSurface and Add below make the identical call,
    ''' so callers may use any of the three names and get the same result.
    ''' </summary>
    Friend Shared Function ahta(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
    ''' <summary>
    ''' The Guid returned here has the same type that the many ID setters further down accept, so a
    ''' caller can keep the id of an added surface in one of those Insert properties.
    ''' </summary>
    Friend Shared Function AddSurface(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
    ''' <summary>
    ''' This is the third name for the same AddSurface call. If the call changes, change all three
    ''' together, or callers of what looks like one operation will start to get different results.
    ''' </summary>
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, surface As Rhino.Geometry.Surface, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddSurface(surface, attributes)
    End Function
End Class
''' <summary>
''' Rounds to the nearest whole number with Math.Round's default midpoint rule, which sends an exact
''' tie to the even neighbour. For example, 2.5 becomes 2, 3.5 becomes 4 and -2.5 becomes -2. All
''' five methods make the same call, so the result does not depend on which name a caller picks.
''' </summary>
Friend NotInheritable Class SingletonSlot057
    ''' <summary>
    ''' NaN and positive or negative infinity come back unchanged, because Math.Round returns such
    ''' values as they were given. A caller cannot rely on the result being a finite whole number
    ''' unless it checks its input first.
    ''' </summary>
    Friend Shared Function Convert(value As Double) As Double
        Return Math.Round(value)
    End Function
    ''' <summary>
    ''' GetValue rounds in the same way as Convert. For example, 7.49 gives 7 and 7.5 gives 8,
    ''' because 8 is the even neighbour of that tie.
    ''' </summary>
    Friend Shared Function GetValue(value As Double) As Double
        Return Math.Round(value)
    End Function
    ''' <summary>
    ''' Invoke makes the same call. Values already whole, such as 4.0, come back equal to the input.
    ''' </summary>
    Friend Shared Function Invoke(value As Double) As Double
        Return Math.Round(value)
    End Function
    ''' <summary>
    ''' Returns the rounded Double itself, identical to Convert and the other methods here; no
    ''' string is produced, so any formatting must be done by the caller.
    ''' </summary>
    Friend Shared Function ToText(value As Double) As Double
        Return Math.Round(value)
    End Function
    ''' <summary>
    ''' ToValue matches the four methods above. For example, -0.5 rounds to -0 under the
    ''' even-neighbour rule, and that value compares equal to 0.
    ''' </summary>
    Friend Shared Function ToValue(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class
''' <summary>
''' Rounds to a given count of decimal places with the same tie-to-even rule. With digits = 2, 0.125
''' becomes 0.12 and 0.375 becomes 0.38, since both are exact binary ties. Math.Round accepts digits
''' from 0 to 15 only and throws ArgumentOutOfRangeException outside that range, for example for -1
''' or 16.
''' </summary>
Friend NotInheritable Class SingletonSlot069
    ''' <summary>
    ''' Combine, Convert, GetValue, Invoke and ToValue all make the same call. With digits = 0 they
    ''' give the same result as the one-argument methods of SingletonSlot057.
    ''' </summary>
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
    ''' <summary>
    ''' The stored binary value, not its printed text, decides the tie. A number written as 1.005 is
    ''' held slightly below that value, so rounding it to 2 digits can give 1 rather than 1.01.
    ''' </summary>
    Friend Shared Function ToValue(value As Double, digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
End Class
''' <summary>
''' Reads ShowLinearDimensions from the given settings and returns it typed as Object, so callers
''' must convert the result back to the property's own type before they use it as that type. Read,
''' GetValue and ahvs return the same property.
''' </summary>
Friend NotInheritable Class SingletonSlot055
    ''' <summary>
    ''' A Nothing settings argument throws NullReferenceException when the property is read; no
    ''' default value is returned in that case.
    ''' </summary>
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowLinearDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowLinearDimensions
    End Function
    Friend Shared Function ahvs(settings As DocumentSettings) As Object
        Return settings.ShowLinearDimensions
    End Function
End Class
''' <summary>
''' Follows the same three-name reader pattern as SingletonSlot055, here for
''' ShowControlPointSpacingDimensions. Because the return type is Object, a caller comparing the
''' result with a typed value must cast it first.
''' </summary>
Friend NotInheritable Class SingletonSlot062
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowControlPointSpacingDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowControlPointSpacingDimensions
    End Function
    Friend Shared Function ahwg(settings As DocumentSettings) As Object
        Return settings.ShowControlPointSpacingDimensions
    End Function
End Class
''' <summary>
''' Reader for ShowAngularDimensions. Each method reads the property at the moment of the call and
''' keeps no copy, so a later change to the settings shows up on the next read.
''' </summary>
Friend NotInheritable Class SingletonSlot067
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowAngularDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAngularDimensions
    End Function
    Friend Shared Function ahwq(settings As DocumentSettings) As Object
        Return settings.ShowAngularDimensions
    End Function
End Class
''' <summary>
''' Reader for ShowRadialDimensions with only two names, Read and GetValue. Unlike the neighbouring
''' reader classes it has no third, short-named method, so a call to such a name on this class will
''' not compile.
''' </summary>
Friend NotInheritable Class SingletonSlot071
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowRadialDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowRadialDimensions
    End Function
End Class
''' <summary>
''' Writes the given plane into PlaneBeingEdited; Apply, SetValue and aihw all do this in the same
''' way. Rhino.Geometry.Plane is a structure, so each method receives its own copy of the caller's
''' plane, and changing the caller's variable afterwards does not change the value that was passed.
''' </summary>
Friend NotInheritable Class SingletonSlot213
    Friend Shared Sub Apply(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
    Friend Shared Sub SetValue(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
    Friend Shared Sub aihw(settings As DocumentSettings, plane As Rhino.Geometry.Plane)
        settings.PlaneBeingEdited = plane
    End Sub
End Class
''' <summary>
''' Reader for ShowAnnotationDimensions with the same three-name, Object-typed form as
''' SingletonSlot055 and its siblings. If the pattern is changed in one reader class, make the same
''' change in the others so their callers can treat them alike.
''' </summary>
Friend NotInheritable Class SingletonSlot072
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.ShowAnnotationDimensions
    End Function
    Friend Shared Function GetValue(settings As DocumentSettings) As Object
        Return settings.ShowAnnotationDimensions
    End Function
    Friend Shared Function ahxa(settings As DocumentSettings) As Object
        Return settings.ShowAnnotationDimensions
    End Function
End Class
''' <summary>
''' Writes a Guid into TopEdgeID and replaces any earlier value. The Guid setters from here through
''' SingletonSlot187 take the same type that ObjectTable.AddSurface returns in SingletonSlot020, and
''' none of them checks the value.
''' </summary>
Friend NotInheritable Class SingletonSlot174
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TopEdgeID = value
    End Sub
End Class
''' <summary>
''' Store, aiey and SetValue all assign HProfileCSID, so code written against any of the three names
''' has the same effect.
''' </summary>
Friend NotInheritable Class SingletonSlot175
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HProfileCSID = value
    End Sub
    Friend Shared Sub aiey(o As Insert, value As Guid)
        o.HProfileCSID = value
    End Sub
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.HProfileCSID = value
    End Sub
End Class
''' <summary>
''' Assigns HContactCSID directly. A repeated call overwrites the earlier Guid and keeps no record
''' of it.
''' </summary>
Friend NotInheritable Class SingletonSlot176
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HContactCSID = value
    End Sub
End Class
''' <summary>
''' Single-method setter for HCSID. The Guid is assigned as given, with no check on its value.
''' </summary>
Friend NotInheritable Class SingletonSlot177
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.HCSID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot178, 179 and 180 follow the same form for A1CSID, A2CSID and A3CSID. In the shown
''' code each method assigns only its own property.
''' </summary>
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
''' <summary>
''' Setter for MlCSID. The neighbouring SingletonSlot182 handles MmCSID, which is a different
''' property despite the similar name.
''' </summary>
Friend NotInheritable Class SingletonSlot181
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.MlCSID = value
    End Sub
End Class
''' <summary>
''' Store and SetValue both assign MmCSID, so either name may be used.
''' </summary>
Friend NotInheritable Class SingletonSlot182
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.MmCSID = value
    End Sub
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.MmCSID = value
    End Sub
End Class
''' <summary>
''' Two names, Store and SetValue, for the same TCSID assignment.
''' </summary>
Friend NotInheritable Class SingletonSlot183
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TCSID = value
    End Sub
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.TCSID = value
    End Sub
End Class
''' <summary>
''' Store, aifq and SetValue all assign TProfileCSID. This is one of the few ID setters here with
''' three names.
''' </summary>
Friend NotInheritable Class SingletonSlot184
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.TProfileCSID = value
    End Sub
    Friend Shared Sub aifq(o As Insert, value As Guid)
        o.TProfileCSID = value
    End Sub
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.TProfileCSID = value
    End Sub
End Class
''' <summary>
''' Returns the Spine curve as the property gives it. This method neither duplicates it nor checks
''' for Nothing, so a Nothing spine reaches the caller as Nothing.
''' </summary>
Friend NotInheritable Class SingletonSlot185
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Spine
    End Function
End Class
''' <summary>
''' Assigns the Guid to SpineID. This method does not read or change the Spine curve that
''' SingletonSlot185 returns.
''' </summary>
Friend NotInheritable Class SingletonSlot186
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.SpineID = value
    End Sub
End Class
''' <summary>
''' Setter for SandalBottomProfileID, with the same unchecked assignment as the other Guid setters.
''' </summary>
Friend NotInheritable Class SingletonSlot187
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.SandalBottomProfileID = value
    End Sub
End Class
''' <summary>
''' Returns ChopToeAngle as a Double. This method converts nothing, whether from degrees to radians
''' or the other way, and applies no rounding.
''' </summary>
Friend NotInheritable Class SingletonSlot188
    Friend Shared Function [Get](l As Last) As Double
        Return l.ChopToeAngle
    End Function
End Class
''' <summary>
''' Assigns a Brep to ChopToeBox. SingletonSlot190 reads the same property back.
''' </summary>
Friend NotInheritable Class SingletonSlot189
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.ChopToeBox = value
    End Sub
End Class
''' <summary>
''' Get and GetCutter both return ChopToeBox, the property that SingletonSlot189 writes.
''' </summary>
Friend NotInheritable Class SingletonSlot190
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
    Friend Shared Function GetCutter(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
End Class
''' <summary>
''' Store and Apply both assign BLTrimmedByOrthoticSubDBrep. SingletonSlot192 reads that property
''' back through Get or Read.
''' </summary>
Friend NotInheritable Class SingletonSlot191
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.BLTrimmedByOrthoticSubDBrep = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLTrimmedByOrthoticSubDBrep = value
    End Sub
End Class
''' <summary>
''' Get and Read return the same BLTrimmedByOrthoticSubDBrep property, with no copy made by this
''' method.
''' </summary>
Friend NotInheritable Class SingletonSlot192
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BLTrimmedByOrthoticSubDBrep
    End Function
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLTrimmedByOrthoticSubDBrep
    End Function
End Class
''' <summary>
''' Store and Apply both assign BLIATrimmedByOrthoticSubDBrep, which is a separate property from the
''' one in SingletonSlot191 despite the similar name.
''' </summary>
Friend NotInheritable Class SingletonSlot194
    Friend Shared Sub Store(l As Last, value As Rhino.Geometry.Brep)
        l.BLIATrimmedByOrthoticSubDBrep = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Rhino.Geometry.Brep)
        l.BLIATrimmedByOrthoticSubDBrep = value
    End Sub
End Class
''' <summary>
''' Reader paired with SingletonSlot194. Get and Read return the same Brep.
''' </summary>
Friend NotInheritable Class SingletonSlot195
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BLIATrimmedByOrthoticSubDBrep
    End Function
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.BLIATrimmedByOrthoticSubDBrep
    End Function
End Class
''' <summary>
''' Assigns the caller's list reference to InsertBodyModifiersIDs. This method makes no copy, so the
''' caller and the property setter receive the same list object.
''' </summary>
Friend NotInheritable Class SingletonSlot196
    Friend Shared Sub Store(o As Insert, value As List(Of Guid))
        o.InsertBodyModifiersIDs = value
    End Sub
End Class
''' <summary>
''' Returns the list the property gives. Adding or removing items through the result changes that
''' same list object.
''' </summary>
Friend NotInheritable Class SingletonSlot197
    Friend Shared Function [Get](o As Insert) As List(Of Guid)
        Return o.InsertBodyModifiersIDs
    End Function
End Class
''' <summary>
''' Setter for InsertTopID.
''' </summary>
Friend NotInheritable Class SingletonSlot198
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.InsertTopID = value
    End Sub
End Class
''' <summary>
''' Setter for InsertTopSubDID, which is a separate property from InsertTopID.
''' </summary>
Friend NotInheritable Class SingletonSlot199
    Friend Shared Sub Store(o As Insert, value As Guid)
        o.InsertTopSubDID = value
    End Sub
End Class
''' <summary>
''' Passes the geometry, layer type string and colour to the conduit's AddPreviewObject in the same
''' order. This method draws nothing and asks for no redraw itself, and a Nothing conduit throws
''' NullReferenceException.
''' </summary>
Friend NotInheritable Class SingletonSlot193
    Friend Shared Sub Show(conduit As PreviewModule.PreviewConduitClass, geometry As Rhino.Geometry.GeometryBase, layerType As String, color As System.Drawing.Color)
        conduit.AddPreviewObject(geometry, layerType, color)
    End Sub
End Class
''' <summary>
''' Cuts the mesh with the plane through Mesh.CreateContourCurves and keeps only the first curve of
''' the result. The array can hold several curves when the plane crosses the mesh in separate loops;
''' all but the first are dropped, so a caller that needs every loop must call the library directly.
''' </summary>
Friend NotInheritable Class SingletonSlot025
    Friend Shared Function CreateSection(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Dim sections As Rhino.Geometry.Curve() = Rhino.Geometry.Mesh.CreateContourCurves(mesh, plane)
        ' Both checks are needed, because indexing a Nothing array throws NullReferenceException
        ' and indexing an empty one throws IndexOutOfRangeException. With this guard, a plane that
        ' misses the mesh gives Nothing, and the caller must test for that.
        If sections Is Nothing OrElse sections.Length = 0 Then Return Nothing
        Return sections(0)
    End Function
    ''' <summary>
    ''' Evaluate runs the same steps as CreateSection. A change to one should be mirrored in the
    ''' other so that both names keep returning the same curve.
    ''' </summary>
    Friend Shared Function Evaluate(mesh As Rhino.Geometry.Mesh, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Curve
        Dim sections As Rhino.Geometry.Curve() = Rhino.Geometry.Mesh.CreateContourCurves(mesh, plane)
        If sections Is Nothing OrElse sections.Length = 0 Then Return Nothing
        Return sections(0)
    End Function
End Class
''' <summary>
''' Assigns a curve to ScanOutline. Each class from here through SingletonSlot042 has one SetSection
''' method that writes one curve property of Insert, so a Nothing curve from SingletonSlot025 is
''' stored as Nothing.
''' </summary>
Friend NotInheritable Class SingletonSlot024
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanOutline = value
    End Sub
End Class
''' <summary>
''' Writes ScanSectionHProfile.
''' </summary>
Friend NotInheritable Class SingletonSlot026
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionHProfile = value
    End Sub
End Class
''' <summary>
''' Writes ScanSectionHContact. The LastSection setters further down follow the same order of names,
''' from HContact through T.
''' </summary>
Friend NotInheritable Class SingletonSlot027
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionHContact = value
    End Sub
End Class
''' <summary>
''' Writes ScanSectionH.
''' </summary>
Friend NotInheritable Class SingletonSlot028
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionH = value
    End Sub
End Class
''' <summary>
''' SingletonSlot029, 030 and 031 write ScanSectionA1, A2 and A3 in turn.
''' </summary>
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
''' <summary>
''' Writes ScanSectionMl, and SingletonSlot033 writes ScanSectionMm; they are separate properties.
''' </summary>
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
''' <summary>
''' Writes ScanSectionT, the last of the ScanSection setters.
''' </summary>
Friend NotInheritable Class SingletonSlot034
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.ScanSectionT = value
    End Sub
End Class
''' <summary>
''' Begins the LastSection setters, each of which writes one curve property whose name matches a
''' ScanSection property above.
''' </summary>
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
''' <summary>
''' SingletonSlot037, 038 and 039 write LastSectionA1, A2 and A3.
''' </summary>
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
''' <summary>
''' Writes LastSectionT, the last of the LastSection setters.
''' </summary>
Friend NotInheritable Class SingletonSlot042
    Friend Shared Sub SetSection(o As Insert, value As Rhino.Geometry.Curve)
        o.LastSectionT = value
    End Sub
End Class
''' <summary>
''' Returns SandalBottomEdgePosterior as a NurbsCurve. This method neither duplicates nor checks it.
''' </summary>
Friend NotInheritable Class SingletonSlot003
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdgePosterior
    End Function
End Class
''' <summary>
''' Stores a LinearDimension in DGrooveDepth; SingletonSlot005 reads it back.
''' </summary>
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
''' <summary>
''' Stores a RadialDimension in DMedialGroove1Length, paired with the getter in SingletonSlot007.
''' </summary>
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
''' <summary>
''' Stores the lateral counterpart, DLateralGroove1Length, which SingletonSlot009 reads back.
''' </summary>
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
''' <summary>
''' Stores a plain Double in MedialGroove1Start. The dimension object DMedialGroove1Start is set
''' separately through SingletonSlot011, and this method does not update it.
''' </summary>
Friend NotInheritable Class SingletonSlot010
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.MedialGroove1Start = value
    End Sub
End Class
''' <summary>
''' Stores LateralGroove1Start as a Double. The dimension object DLateralGroove1Start goes through
''' SingletonSlot014 instead.
''' </summary>
Friend NotInheritable Class SingletonSlot013
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.LateralGroove1Start = value
    End Sub
End Class
''' <summary>
''' Setter for the LinearDimension DMedialGroove1Start; SingletonSlot012 reads it back.
''' </summary>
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
''' <summary>
''' Setter for DLateralGroove1Start, paired with the getter in SingletonSlot015.
''' </summary>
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
''' <summary>
''' Stores DSandalToeThickness; SingletonSlot017 returns the same property.
''' </summary>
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
''' <summary>
''' Stores DSandalThickness, which is distinct from the toe thickness above; SingletonSlot019 reads
''' it back.
''' </summary>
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
''' <summary>
''' Returns FootCurveHProfileCS. SingletonSlot215 writes the like-named FootCurveHProfileCSID, and
''' the two are linked only by name, because neither method touches the other's property.
''' </summary>
Friend NotInheritable Class SingletonSlot214
    Friend Shared Function aihy(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveHProfileCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot215
    Friend Shared Sub aiia(o As Insert, value As Guid)
        o.FootCurveHProfileCSID = value
    End Sub
End Class
''' <summary>
''' Each short-named method from here on assigns one Guid ID property of Insert and does nothing
''' else.
''' </summary>
Friend NotInheritable Class SingletonSlot216
    Friend Shared Sub aiic(o As Insert, value As Guid)
        o.LastCurveCLbcxzID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot217
    Friend Shared Sub aiie(o As Insert, value As Guid)
        o.LastCurveCHpID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot218
    Friend Shared Sub aiig(o As Insert, value As Guid)
        o.LastCurveCLtID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot219
    Friend Shared Sub aiii(o As Insert, value As Guid)
        o.LastCurveCDpID = value
    End Sub
End Class
''' <summary>
''' Setter for DArchLengthID; SingletonSlot221 does the same for DInstepLengthID.
''' </summary>
Friend NotInheritable Class SingletonSlot220
    Friend Shared Sub aiik(o As Insert, value As Guid)
        o.DArchLengthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot221
    Friend Shared Sub aiim(o As Insert, value As Guid)
        o.DInstepLengthID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot222, 223 and 224 store the depth IDs DHPosteriorDepthID, DHContactDepthID and
''' DTAnteriorDepthID.
''' </summary>
Friend NotInheritable Class SingletonSlot222
    Friend Shared Sub aiio(o As Insert, value As Guid)
        o.DHPosteriorDepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot223
    Friend Shared Sub aiiq(o As Insert, value As Guid)
        o.DHContactDepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot224
    Friend Shared Sub aiis(o As Insert, value As Guid)
        o.DTAnteriorDepthID = value
    End Sub
End Class
''' <summary>
''' Setter for DTProfileCSCPPosteriorID, paired by name with the anterior setter in
''' SingletonSlot226.
''' </summary>
Friend NotInheritable Class SingletonSlot225
    Friend Shared Sub aiiu(o As Insert, value As Guid)
        o.DTProfileCSCPPosteriorID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot226
    Friend Shared Sub aiiw(o As Insert, value As Guid)
        o.DTProfileCSCPAnteriorID = value
    End Sub
End Class
''' <summary>
''' Returns DTProfileCS1 as a general Curve rather than a NurbsCurve, so a caller that needs NURBS
''' data must convert it, for example with ToNurbsCurve.
''' </summary>
Friend NotInheritable Class SingletonSlot227
    Friend Shared Function aiiy(o As Insert) As Rhino.Geometry.Curve
        Return o.DTProfileCS1
    End Function
End Class
''' <summary>
''' Stores the ID that goes with DTProfileCS1. The getters and setters alternate in this way for
''' CS1, CS2 and CS3.
''' </summary>
Friend NotInheritable Class SingletonSlot228
    Friend Shared Sub aija(o As Insert, value As Guid)
        o.DTProfileCS1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot229
    Friend Shared Function aijc(o As Insert) As Rhino.Geometry.Curve
        Return o.DTProfileCS2
    End Function
End Class
Friend NotInheritable Class SingletonSlot230
    Friend Shared Sub aije(o As Insert, value As Guid)
        o.DTProfileCS2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot231
    Friend Shared Function aijg(o As Insert) As Rhino.Geometry.Curve
        Return o.DTProfileCS3
    End Function
End Class
Friend NotInheritable Class SingletonSlot232
    Friend Shared Sub aiji(o As Insert, value As Guid)
        o.DTProfileCS3ID = value
    End Sub
End Class
''' <summary>
''' Setters for the inner and outer IDs, here and in SingletonSlot234, of the DHProfileCS group.
''' </summary>
Friend NotInheritable Class SingletonSlot233
    Friend Shared Sub aijk(o As Insert, value As Guid)
        o.DHProfileCSCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot234
    Friend Shared Sub aijm(o As Insert, value As Guid)
        o.DHProfileCSCPOuterID = value
    End Sub
End Class
''' <summary>
''' Returns DHProfileCS1 as a Curve. SingletonSlot237 and 239 do the same for CS2 and CS3, each
''' followed by its ID setter.
''' </summary>
Friend NotInheritable Class SingletonSlot235
    Friend Shared Function aijo(o As Insert) As Rhino.Geometry.Curve
        Return o.DHProfileCS1
    End Function
End Class
Friend NotInheritable Class SingletonSlot236
    Friend Shared Sub aijq(o As Insert, value As Guid)
        o.DHProfileCS1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot237
    Friend Shared Function aijs(o As Insert) As Rhino.Geometry.Curve
        Return o.DHProfileCS2
    End Function
End Class
Friend NotInheritable Class SingletonSlot238
    Friend Shared Sub aiju(o As Insert, value As Guid)
        o.DHProfileCS2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot239
    Friend Shared Function aijw(o As Insert) As Rhino.Geometry.Curve
        Return o.DHProfileCS3
    End Function
End Class
Friend NotInheritable Class SingletonSlot240
    Friend Shared Sub aijy(o As Insert, value As Guid)
        o.DHProfileCS3ID = value
    End Sub
End Class
''' <summary>
''' Stores DTProfileCSAngleID; SingletonSlot242 stores DHProfileCSAngleID.
''' </summary>
Friend NotInheritable Class SingletonSlot241
    Friend Shared Sub aika(o As Insert, value As Guid)
        o.DTProfileCSAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot242
    Friend Shared Sub aikc(o As Insert, value As Guid)
        o.DHProfileCSAngleID = value
    End Sub
End Class
''' <summary>
''' Stores DForeFootTwistAngleID. The rear-foot pair in SingletonSlot245 and 246 has the same form.
''' </summary>
Friend NotInheritable Class SingletonSlot243
    Friend Shared Sub aike(o As Insert, value As Guid)
        o.DForeFootTwistAngleID = value
    End Sub
End Class
''' <summary>
''' The stored value is a Guid even though the property name mentions a percent; this method sets no
''' number.
''' </summary>
Friend NotInheritable Class SingletonSlot244
    Friend Shared Sub aikg(o As Insert, value As Guid)
        o.DForeFootTwistLengthAsPercentLastLengthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot245
    Friend Shared Sub aiki(o As Insert, value As Guid)
        o.DRearFootTwistAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot246
    Friend Shared Sub aikk(o As Insert, value As Guid)
        o.DRearFootTwistLengthAsPercentLastLengthID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot247 and 248 store the two DThreeQuarterOrthotic ID properties.
''' </summary>
Friend NotInheritable Class SingletonSlot247
    Friend Shared Sub aikm(o As Insert, value As Guid)
        o.DThreeQuarterOrthoticRotationFromBallLineID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot248
    Friend Shared Sub aiko(o As Insert, value As Guid)
        o.DThreeQuarterOrthoticPercentDistanceBehindBallLineID = value
    End Sub
End Class
''' <summary>
''' Returns the HContactCrossSections list as the property gives it. Changing the list through the
''' result changes that same object.
''' </summary>
Friend NotInheritable Class SingletonSlot249
    Friend Shared Function aikq(o As Insert) As List(Of Rhino.Geometry.NurbsCurve)
        Return o.HContactCrossSections
    End Function
End Class
''' <summary>
''' Counts a curve list such as the one returned by SingletonSlot249, 276, 427 or 455. An empty list
''' gives 0, a Nothing list throws NullReferenceException, and aiks and Count are the same.
''' </summary>
Friend NotInheritable Class SingletonSlot250
    Friend Shared Function aiks(curves As List(Of Rhino.Geometry.NurbsCurve)) As Integer
        Return curves.Count
    End Function
    Friend Shared Function Count(curves As List(Of Rhino.Geometry.NurbsCurve)) As Integer
        Return curves.Count
    End Function
End Class
''' <summary>
''' Stores HContactCrossSectionsID, the ID that goes with the list from SingletonSlot249.
''' </summary>
Friend NotInheritable Class SingletonSlot251
    Friend Shared Sub aiku(o As Insert, value As Guid)
        o.HContactCrossSectionsID = value
    End Sub
End Class
''' <summary>
''' Returns FootCurveHContactCS, and SingletonSlot253 stores its ID. SingletonSlot254 and 255 form
''' the matching LastCurve pair.
''' </summary>
Friend NotInheritable Class SingletonSlot252
    Friend Shared Function aikw(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveHContactCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot253
    Friend Shared Sub aiky(o As Insert, value As Guid)
        o.FootCurveHContactCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot254
    Friend Shared Function aila(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LastCurveHContactCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot255
    Friend Shared Sub ailc(o As Insert, value As Guid)
        o.LastCurveHContactCSID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot256 and 257 store the m and l height IDs of the DHContactCS group.
''' </summary>
Friend NotInheritable Class SingletonSlot256
    Friend Shared Sub aile(o As Insert, value As Guid)
        o.DHContactCSmHeightID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot257
    Friend Shared Sub ailg(o As Insert, value As Guid)
        o.DHContactCSlHeightID = value
    End Sub
End Class
''' <summary>
''' Inner and outer ID setters, here and in SingletonSlot259, for the DHContactCSm group.
''' </summary>
Friend NotInheritable Class SingletonSlot258
    Friend Shared Sub aili(o As Insert, value As Guid)
        o.DHContactCSmCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot259
    Friend Shared Sub ailk(o As Insert, value As Guid)
        o.DHContactCSmCPOuterID = value
    End Sub
End Class
''' <summary>
''' Returns DHContactCSm1. The getter and ID-setter pairs run on for m2 and m3, then for l1 to l3
''' from SingletonSlot268.
''' </summary>
Friend NotInheritable Class SingletonSlot260
    Friend Shared Function ailm(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSm1
    End Function
End Class
Friend NotInheritable Class SingletonSlot261
    Friend Shared Sub ailo(o As Insert, value As Guid)
        o.DHContactCSm1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot262
    Friend Shared Function ailq(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSm2
    End Function
End Class
Friend NotInheritable Class SingletonSlot263
    Friend Shared Sub ails(o As Insert, value As Guid)
        o.DHContactCSm2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot264
    Friend Shared Function ailu(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSm3
    End Function
End Class
Friend NotInheritable Class SingletonSlot265
    Friend Shared Sub ailw(o As Insert, value As Guid)
        o.DHContactCSm3ID = value
    End Sub
End Class
''' <summary>
''' Inner and outer ID setters, here and in SingletonSlot267, for the DHContactCSl group.
''' </summary>
Friend NotInheritable Class SingletonSlot266
    Friend Shared Sub aily(o As Insert, value As Guid)
        o.DHContactCSlCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot267
    Friend Shared Sub aima(o As Insert, value As Guid)
        o.DHContactCSlCPOuterID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot268
    Friend Shared Function aimc(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSl1
    End Function
End Class
Friend NotInheritable Class SingletonSlot269
    Friend Shared Sub aime(o As Insert, value As Guid)
        o.DHContactCSl1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot270
    Friend Shared Function aimg(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSl2
    End Function
End Class
Friend NotInheritable Class SingletonSlot271
    Friend Shared Sub aimi(o As Insert, value As Guid)
        o.DHContactCSl2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot272
    Friend Shared Function aimk(o As Insert) As Rhino.Geometry.Curve
        Return o.DHContactCSl3
    End Function
End Class
Friend NotInheritable Class SingletonSlot273
    Friend Shared Sub aimm(o As Insert, value As Guid)
        o.DHContactCSl3ID = value
    End Sub
End Class
''' <summary>
''' Stores DHContactCSmAngleID; SingletonSlot275 stores the l angle ID.
''' </summary>
Friend NotInheritable Class SingletonSlot274
    Friend Shared Sub aimo(o As Insert, value As Guid)
        o.DHContactCSmAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot275
    Friend Shared Sub aimq(o As Insert, value As Guid)
        o.DHContactCSlAngleID = value
    End Sub
End Class
''' <summary>
''' Returns the HCSCrossSections list; SingletonSlot277 stores its ID. The HCS classes up to
''' SingletonSlot302 repeat the HContactCS layout above.
''' </summary>
Friend NotInheritable Class SingletonSlot276
    Friend Shared Function aims(o As Insert) As List(Of Rhino.Geometry.NurbsCurve)
        Return o.HCSCrossSections
    End Function
End Class
Friend NotInheritable Class SingletonSlot277
    Friend Shared Sub aimu(o As Insert, value As Guid)
        o.HCSCrossSectionsID = value
    End Sub
End Class
''' <summary>
''' Returns FootCurveHCS, and SingletonSlot279 stores its ID. SingletonSlot280 and 281 handle
''' LastCurveHCS.
''' </summary>
Friend NotInheritable Class SingletonSlot278
    Friend Shared Function aimw(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveHCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot279
    Friend Shared Sub aimy(o As Insert, value As Guid)
        o.FootCurveHCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot280
    Friend Shared Function aina(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LastCurveHCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot281
    Friend Shared Sub ainc(o As Insert, value As Guid)
        o.LastCurveHCSID = value
    End Sub
End Class
''' <summary>
''' Height ID setters for DHCSm and DHCSl.
''' </summary>
Friend NotInheritable Class SingletonSlot282
    Friend Shared Sub aine(o As Insert, value As Guid)
        o.DHCSmHeightID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot283
    Friend Shared Sub aing(o As Insert, value As Guid)
        o.DHCSlHeightID = value
    End Sub
End Class
''' <summary>
''' Stores DHDepthID, an ID that the HContactCS group above has no matching setter for in this
''' layout.
''' </summary>
Friend NotInheritable Class SingletonSlot284
    Friend Shared Sub aini(o As Insert, value As Guid)
        o.DHDepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot285
    Friend Shared Sub aink(o As Insert, value As Guid)
        o.DHCSmCPInnerID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot285 and 286 store the inner and outer IDs for DHCSm.
''' </summary>
Friend NotInheritable Class SingletonSlot286
    Friend Shared Sub ainm(o As Insert, value As Guid)
        o.DHCSmCPOuterID = value
    End Sub
End Class
''' <summary>
''' Returns DHCSm1 as a Curve. The getter and setter pairs continue for m2, m3 and then l1 to l3
''' from SingletonSlot295.
''' </summary>
Friend NotInheritable Class SingletonSlot287
    Friend Shared Function aino(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSm1
    End Function
End Class
Friend NotInheritable Class SingletonSlot288
    Friend Shared Sub ainq(o As Insert, value As Guid)
        o.DHCSm1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot289
    Friend Shared Function ains(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSm2
    End Function
End Class
Friend NotInheritable Class SingletonSlot290
    Friend Shared Sub ainu(o As Insert, value As Guid)
        o.DHCSm2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot291
    Friend Shared Function ainw(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSm3
    End Function
End Class
Friend NotInheritable Class SingletonSlot292
    Friend Shared Sub ainy(o As Insert, value As Guid)
        o.DHCSm3ID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot293 and 294 store the inner and outer IDs for DHCSl.
''' </summary>
Friend NotInheritable Class SingletonSlot293
    Friend Shared Sub aioa(o As Insert, value As Guid)
        o.DHCSlCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot294
    Friend Shared Sub aioc(o As Insert, value As Guid)
        o.DHCSlCPOuterID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot295
    Friend Shared Function aioe(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSl1
    End Function
End Class
Friend NotInheritable Class SingletonSlot296
    Friend Shared Sub aiog(o As Insert, value As Guid)
        o.DHCSl1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot297
    Friend Shared Function aioi(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSl2
    End Function
End Class
Friend NotInheritable Class SingletonSlot298
    Friend Shared Sub aiok(o As Insert, value As Guid)
        o.DHCSl2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot299
    Friend Shared Function aiom(o As Insert) As Rhino.Geometry.Curve
        Return o.DHCSl3
    End Function
End Class
Friend NotInheritable Class SingletonSlot300
    Friend Shared Sub aioo(o As Insert, value As Guid)
        o.DHCSl3ID = value
    End Sub
End Class
''' <summary>
''' SingletonSlot301 and 302 store the m and l angle IDs for the DHCS group.
''' </summary>
Friend NotInheritable Class SingletonSlot301
    Friend Shared Sub aioq(o As Insert, value As Guid)
        o.DHCSmAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot302
    Friend Shared Sub aios(o As Insert, value As Guid)
        o.DHCSlAngleID = value
    End Sub
End Class
''' <summary>
''' Assigns an AngularDimension to DMmCSlAngle; ahrq in SingletonSlot002 reads the same property
''' back.
''' </summary>
Friend NotInheritable Class SingletonSlot001
    Friend Shared Sub ahro(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DMmCSlAngle = value
    End Sub
End Class
''' <summary>
''' ahrq reads DMmCSlAngle while GetValue reads DTCSlAngle, so the two methods in this class return
''' different dimensions and cannot stand in for each other.
''' </summary>
Friend NotInheritable Class SingletonSlot002
    Friend Shared Function ahrq(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DMmCSlAngle
    End Function
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTCSlAngle
    End Function
End Class
''' <summary>
''' SingletonSlot312, 344, 376 and 408 store the depth IDs for A1, A2, A3 and Ml.
''' </summary>
Friend NotInheritable Class SingletonSlot312
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DA1DepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot344
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DA2DepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot376
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DA3DepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot408
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMlDepthID = value
    End Sub
End Class
''' <summary>
''' Returns the MmCSCrossSections list, and SingletonSlot428 stores its ID. The Mm classes through
''' SingletonSlot454 follow the layout of the HCS group, with an extra center-offset ID.
''' </summary>
Friend NotInheritable Class SingletonSlot427
    Friend Shared Function GetValue(o As Insert) As List(Of Rhino.Geometry.NurbsCurve)
        Return o.MmCSCrossSections
    End Function
End Class
Friend NotInheritable Class SingletonSlot428
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.MmCSCrossSectionsID = value
    End Sub
End Class
''' <summary>
''' Returns FootCurveMmCS; SingletonSlot431 returns LastCurveMmCS, and each is followed by its ID
''' setter.
''' </summary>
Friend NotInheritable Class SingletonSlot429
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveMmCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot430
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.FootCurveMmCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot431
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LastCurveMmCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot432
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.LastCurveMmCSID = value
    End Sub
End Class
''' <summary>
''' Height ID setters for DMmCSm and DMmCSl.
''' </summary>
Friend NotInheritable Class SingletonSlot433
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSmHeightID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot434
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSlHeightID = value
    End Sub
End Class
''' <summary>
''' Stores DMmCSCenterOffsetID, the extra ID this group has beyond the HCS layout.
''' </summary>
Friend NotInheritable Class SingletonSlot435
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSCenterOffsetID = value
    End Sub
End Class
''' <summary>
''' Stores DMmDepthID, followed by the inner and outer ID setters for DMmCSm.
''' </summary>
Friend NotInheritable Class SingletonSlot436
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmDepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot437
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSmCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot438
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSmCPOuterID = value
    End Sub
End Class
''' <summary>
''' Returns DMmCSm1 as a Curve. Getter and ID-setter pairs follow for m2, m3 and then l1 to l3.
''' </summary>
Friend NotInheritable Class SingletonSlot439
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSm1
    End Function
End Class
Friend NotInheritable Class SingletonSlot440
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSm1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot441
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSm2
    End Function
End Class
Friend NotInheritable Class SingletonSlot442
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSm2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot443
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSm3
    End Function
End Class
Friend NotInheritable Class SingletonSlot444
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSm3ID = value
    End Sub
End Class
''' <summary>
''' Inner and outer ID setters, here and in SingletonSlot446, for DMmCSl.
''' </summary>
Friend NotInheritable Class SingletonSlot445
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSlCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot446
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSlCPOuterID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot447
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSl1
    End Function
End Class
Friend NotInheritable Class SingletonSlot448
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSl1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot449
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSl2
    End Function
End Class
Friend NotInheritable Class SingletonSlot450
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSl2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot451
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DMmCSl3
    End Function
End Class
Friend NotInheritable Class SingletonSlot452
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSl3ID = value
    End Sub
End Class
''' <summary>
''' Angle ID setters for DMmCSm and DMmCSl.
''' </summary>
Friend NotInheritable Class SingletonSlot453
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSmAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot454
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DMmCSlAngleID = value
    End Sub
End Class
''' <summary>
''' Returns the TCSCrossSections list, and SingletonSlot456 stores its ID. The T classes through
''' SingletonSlot482 mirror the Mm group one for one.
''' </summary>
Friend NotInheritable Class SingletonSlot455
    Friend Shared Function GetValue(o As Insert) As List(Of Rhino.Geometry.NurbsCurve)
        Return o.TCSCrossSections
    End Function
End Class
Friend NotInheritable Class SingletonSlot456
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.TCSCrossSectionsID = value
    End Sub
End Class
''' <summary>
''' Returns FootCurveTCS; SingletonSlot459 returns LastCurveTCS, and each has its own ID setter.
''' </summary>
Friend NotInheritable Class SingletonSlot457
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveTCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot458
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.FootCurveTCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot459
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LastCurveTCS
    End Function
End Class
Friend NotInheritable Class SingletonSlot460
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.LastCurveTCSID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot461
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSmHeightID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot462
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSlHeightID = value
    End Sub
End Class
''' <summary>
''' Stores DTCSCenterOffsetID, and SingletonSlot464 then stores DTDepthID.
''' </summary>
Friend NotInheritable Class SingletonSlot463
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSCenterOffsetID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot464
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTDepthID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot465
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSmCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot466
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSmCPOuterID = value
    End Sub
End Class
''' <summary>
''' Returns DTCSm1. The getter and ID-setter pairs continue through DTCSl3 in SingletonSlot480.
''' </summary>
Friend NotInheritable Class SingletonSlot467
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSm1
    End Function
End Class
Friend NotInheritable Class SingletonSlot468
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSm1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot469
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSm2
    End Function
End Class
Friend NotInheritable Class SingletonSlot470
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSm2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot471
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSm3
    End Function
End Class
Friend NotInheritable Class SingletonSlot472
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSm3ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot473
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSlCPInnerID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot474
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSlCPOuterID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot475
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSl1
    End Function
End Class
Friend NotInheritable Class SingletonSlot476
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSl1ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot477
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSl2
    End Function
End Class
Friend NotInheritable Class SingletonSlot478
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSl2ID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot479
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Curve
        Return o.DTCSl3
    End Function
End Class
Friend NotInheritable Class SingletonSlot480
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSl3ID = value
    End Sub
End Class
''' <summary>
''' Angle ID setters for DTCSm and DTCSl, closing the T group.
''' </summary>
Friend NotInheritable Class SingletonSlot481
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSmAngleID = value
    End Sub
End Class
Friend NotInheritable Class SingletonSlot482
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.DTCSlAngleID = value
    End Sub
End Class
''' <summary>
''' Returns FootCurveSpineAnterior, and SingletonSlot484 stores its ID.
''' </summary>
Friend NotInheritable Class SingletonSlot483
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.FootCurveSpineAnterior
    End Function
End Class
Friend NotInheritable Class SingletonSlot484
    Friend Shared Sub SetValue(o As Insert, value As Guid)
        o.FootCurveSpineAnteriorID = value
    End Sub
End Class
''' <summary>
''' Runs AddGeometryObjects on the Insert, passing the document and flag through unchanged. The
''' classes from here to SingletonSlot212 all share this Apply signature, so the choice of class
''' decides which Insert method runs with the same document and flag.
''' </summary>
Friend NotInheritable Class SingletonSlot200
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddGeometryObjects(doc, flag)
    End Sub
End Class
''' <summary>
''' Forwards to AddNurbsCurves; SingletonSlot202 forwards to AddPlanarCurves.
''' </summary>
Friend NotInheritable Class SingletonSlot201
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddNurbsCurves(doc, flag)
    End Sub
End Class
Friend NotInheritable Class SingletonSlot202
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddPlanarCurves(doc, flag)
    End Sub
End Class
''' <summary>
''' Forwards to DesignSandalBody with no checks of its own, so any exception it throws reaches the
''' caller.
''' </summary>
Friend NotInheritable Class SingletonSlot203
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.DesignSandalBody(doc, flag)
    End Sub
End Class
''' <summary>
''' Forwards to CheckObjectProperties with the same document and flag.
''' </summary>
Friend NotInheritable Class SingletonSlot204
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.CheckObjectProperties(doc, flag)
    End Sub
End Class
''' <summary>
''' SingletonSlot205 and 206 forward to AddSlicedMeshes and AddBrepSections.
''' </summary>
Friend NotInheritable Class SingletonSlot205
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddSlicedMeshes(doc, flag)
    End Sub
End Class
Friend NotInheritable Class SingletonSlot206
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddBrepSections(doc, flag)
    End Sub
End Class
''' <summary>
''' SingletonSlot207 and 208 forward to AddCurvesToDocument and AddCurvesWithDocumentPlane, which
''' are separate Insert methods.
''' </summary>
Friend NotInheritable Class SingletonSlot207
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddCurvesToDocument(doc, flag)
    End Sub
End Class
Friend NotInheritable Class SingletonSlot208
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddCurvesWithDocumentPlane(doc, flag)
    End Sub
End Class
''' <summary>
''' Forwards to AddPageObjectsToDocument.
''' </summary>
Friend NotInheritable Class SingletonSlot209
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddPageObjectsToDocument(doc, flag)
    End Sub
End Class
''' <summary>
''' AddMorphedCurves and AddMorphedCurvesAlt are separate Insert methods; this class and
''' SingletonSlot211 each call only one of them.
''' </summary>
Friend NotInheritable Class SingletonSlot210
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddMorphedCurves(doc, flag)
    End Sub
End Class
Friend NotInheritable Class SingletonSlot211
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddMorphedCurvesAlt(doc, flag)
    End Sub
End Class
''' <summary>
''' Forwards to ApplyOptions, the last of the Apply classes.
''' </summary>
Friend NotInheritable Class SingletonSlot212
    Friend Shared Sub Apply(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.ApplyOptions(doc, flag)
    End Sub
End Class
