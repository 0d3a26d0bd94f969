''' <summary>
''' Flat shared wrappers, each exposing one property or one call on a Rhino document table, a layer,
''' a form, a Foot, a DocumentSettings object, a mesh, a line or a Last. Many Foot landmark points
''' have a getter class and a setter class, and many also have a setter for a matching ...Original
''' property, which is kept apart from the working value. Point3d is a structure, so every landmark
''' setter stores a copy of the point, and later changes to the caller's variable do not reach the
''' Foot. The classes that call methods (SplitFoot, Orient3DFoot, CalculateXYVersionsOfLandmarks,
''' ShrinkWrap, Duplicate) run them at once on the object passed in. None of the classes holds
''' state; all state lives in the objects the callers pass.
''' </summary>
Friend NotInheritable Class InstanceHolder088
    ''' <summary>
    ''' Passes the ObjectType filter to ObjectTable.GetObjectList and returns its sequence
    ''' unchanged.
    ''' </summary>
    Friend Shared Function adzq(objects As Rhino.DocObjects.Tables.ObjectTable, filter As Rhino.DocObjects.ObjectType) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetObjectList(filter)
    End Function
End Class
''' <summary>
''' GetFlag, IsActive, IsVisible and IsLocked all read Layer.IsVisible, so the four return the same
''' value for any given layer.
''' </summary>
Friend NotInheritable Class InstanceHolder080
    Friend Shared Function GetFlag(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsActive(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsVisible(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsLocked(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
End Class

''' <summary>
''' Calls Form.Close; in WinForms this raises the form's closing events, and a handler there can
''' cancel the close.
''' </summary>
Friend NotInheritable Class InstanceHolder069
    Friend Shared Sub Release(ByVal f As Form)
        f.Close()
    End Sub
End Class

''' <summary>
''' Returns the Foot's MPJ1Sxy; InstanceHolder094 writes this property, and InstanceHolder132 writes
''' the separate MPJ1SxyOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder093
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MPJ1Sxy
    End Function
End Class
''' <summary>
''' Sets MPJ1Sxy; MPJ1SxyOriginal is left as it was.
''' </summary>
Friend NotInheritable Class InstanceHolder094
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ1Sxy = value
    End Sub
End Class
''' <summary>
''' Returns MPJ5Sxy; InstanceHolder096 writes this property, and InstanceHolder133 writes
''' MPJ5SxyOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder095
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MPJ5Sxy
    End Function
End Class
''' <summary>
''' Sets MPJ5Sxy without touching MPJ5SxyOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder096
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ5Sxy = value
    End Sub
End Class
''' <summary>
''' Returns HeelPosteriorxy, which InstanceHolder098 sets; HeelPosterior is a different property,
''' read by InstanceHolder137.
''' </summary>
Friend NotInheritable Class InstanceHolder097
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.HeelPosteriorxy
    End Function
End Class
''' <summary>
''' Sets HeelPosteriorxy; InstanceHolder136 sets HeelPosteriorxyOriginal on its own.
''' </summary>
Friend NotInheritable Class InstanceHolder098
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.HeelPosteriorxy = value
    End Sub
End Class
''' <summary>
''' Returns ToeAnteriorxy, which InstanceHolder100 writes.
''' </summary>
Friend NotInheritable Class InstanceHolder099
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.ToeAnteriorxy
    End Function
End Class
''' <summary>
''' Sets ToeAnteriorxy; InstanceHolder141 sets ToeAnteriorxyOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder100
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.ToeAnteriorxy = value
    End Sub
End Class
''' <summary>
''' Returns Mcxy, which InstanceHolder102 writes.
''' </summary>
Friend NotInheritable Class InstanceHolder101
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.Mcxy
    End Function
End Class
''' <summary>
''' Sets Mcxy; InstanceHolder142 sets McxyOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder102
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.Mcxy = value
    End Sub
End Class
''' <summary>
''' Returns MaleolusMedialZY, which InstanceHolder175 writes.
''' </summary>
Friend NotInheritable Class InstanceHolder134
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MaleolusMedialZY
    End Function
End Class
''' <summary>
''' Sets MaleolusMedialZY; InstanceHolder135 sets MaleolusMedialZYOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder175
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MaleolusMedialZY = value
    End Sub
End Class
''' <summary>
''' Returns HeelPosterior, which is separate from HeelPosteriorxy.
''' </summary>
Friend NotInheritable Class InstanceHolder137
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.HeelPosterior
    End Function
End Class
''' <summary>
''' Sets HeelPosterior; InstanceHolder138 sets HeelPosteriorOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder178
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.HeelPosterior = value
    End Sub
End Class
''' <summary>
''' Returns MPJ1s, a separate property from MPJ1Sxy; InstanceHolder210 writes it.
''' </summary>
Friend NotInheritable Class InstanceHolder213
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MPJ1s
    End Function
End Class
''' <summary>
''' Sets MPJ1s; InstanceHolder229 sets MPJ1sOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder210
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ1s = value
    End Sub
End Class
''' <summary>
''' Returns MPJ5s, which InstanceHolder211 writes.
''' </summary>
Friend NotInheritable Class InstanceHolder214
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MPJ5s
    End Function
End Class
''' <summary>
''' Sets MPJ5s; InstanceHolder230 sets MPJ5sOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder211
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ5s = value
    End Sub
End Class
''' <summary>
''' Returns the Foot's Mc point, which InstanceHolder212 writes.
''' </summary>
Friend NotInheritable Class InstanceHolder215
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.Mc
    End Function
End Class
''' <summary>
''' Sets Mc; InstanceHolder233 sets McOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder212
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.Mc = value
    End Sub
End Class
''' <summary>
''' Returns MaleolusMedial, which InstanceHolder217 writes; MaleolusMedialZY is a separate property.
''' </summary>
Friend NotInheritable Class InstanceHolder216
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.MaleolusMedial
    End Function
End Class
''' <summary>
''' Sets MaleolusMedial on the Foot.
''' </summary>
Friend NotInheritable Class InstanceHolder217
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MaleolusMedial = value
    End Sub
End Class
''' <summary>
''' Returns Cun1xz; InstanceHolder232 writes the separate Cun1xzOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder231
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.Cun1xz
    End Function
End Class
''' <summary>
''' Returns BallLinePoint; InstanceHolder235 writes BallLinePointOriginal.
''' </summary>
Friend NotInheritable Class InstanceHolder234
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Point3d
        Return foot.BallLinePoint
    End Function
End Class
''' <summary>
''' Writes MPJ1SxyOriginal and leaves the working MPJ1Sxy unchanged.
''' </summary>
Friend NotInheritable Class InstanceHolder132
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ1SxyOriginal = value
    End Sub
End Class
''' <summary>
''' Writes MPJ5SxyOriginal only; MPJ5Sxy is left as it was.
''' </summary>
Friend NotInheritable Class InstanceHolder133
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ5SxyOriginal = value
    End Sub
End Class
''' <summary>
''' Writes MaleolusMedialZYOriginal only.
''' </summary>
Friend NotInheritable Class InstanceHolder135
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MaleolusMedialZYOriginal = value
    End Sub
End Class
''' <summary>
''' Writes HeelPosteriorxyOriginal only.
''' </summary>
Friend NotInheritable Class InstanceHolder136
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.HeelPosteriorxyOriginal = value
    End Sub
End Class
''' <summary>
''' Writes HeelPosteriorOriginal only.
''' </summary>
Friend NotInheritable Class InstanceHolder138
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.HeelPosteriorOriginal = value
    End Sub
End Class
''' <summary>
''' Writes ToeAnteriorxyOriginal only.
''' </summary>
Friend NotInheritable Class InstanceHolder141
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.ToeAnteriorxyOriginal = value
    End Sub
End Class
''' <summary>
''' Writes McxyOriginal only.
''' </summary>
Friend NotInheritable Class InstanceHolder142
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.McxyOriginal = value
    End Sub
End Class
''' <summary>
''' Sets the Foot's MaxAnteriorXY point.
''' </summary>
Friend NotInheritable Class InstanceHolder226
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MaxAnteriorXY = value
    End Sub
End Class
''' <summary>
''' Sets the Foot's AnkleJointxz point.
''' </summary>
Friend NotInheritable Class InstanceHolder227
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.AnkleJointxz = value
    End Sub
End Class
''' <summary>
''' Writes MPJ1sOriginal; InstanceHolder210 writes the working MPJ1s.
''' </summary>
Friend NotInheritable Class InstanceHolder229
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ1sOriginal = value
    End Sub
End Class
''' <summary>
''' Writes MPJ5sOriginal; InstanceHolder211 writes the working MPJ5s.
''' </summary>
Friend NotInheritable Class InstanceHolder230
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.MPJ5sOriginal = value
    End Sub
End Class
''' <summary>
''' Writes Cun1xzOriginal; InstanceHolder231 reads the working Cun1xz.
''' </summary>
Friend NotInheritable Class InstanceHolder232
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.Cun1xzOriginal = value
    End Sub
End Class
''' <summary>
''' Writes McOriginal; InstanceHolder212 writes the working Mc.
''' </summary>
Friend NotInheritable Class InstanceHolder233
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.McOriginal = value
    End Sub
End Class
''' <summary>
''' Writes BallLinePointOriginal; InstanceHolder234 reads the working BallLinePoint.
''' </summary>
Friend NotInheritable Class InstanceHolder235
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Point3d)
        foot.BallLinePointOriginal = value
    End Sub
End Class
''' <summary>
''' Sets RearFootTwistAngle from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder167
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.RearFootTwistAngle = value
    End Sub
End Class
''' <summary>
''' Sets ForeFootTwistAngle from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder168
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.ForeFootTwistAngle = value
    End Sub
End Class
''' <summary>
''' Sets MaxItterations, taking the value as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder169
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.MaxItterations = value
    End Sub
End Class
''' <summary>
''' Sets ForeFootInversion from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder170
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.ForeFootInversion = value
    End Sub
End Class
''' <summary>
''' Sets RearFootInversion from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder171
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.RearFootInversion = value
    End Sub
End Class
''' <summary>
''' Sets HeelAxisAngle; InstanceHolder119 reads it back.
''' </summary>
Friend NotInheritable Class InstanceHolder118
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.HeelAxisAngle = value
    End Sub
End Class
''' <summary>
''' Sets the Foot's ArchWidth from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder222
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.ArchWidth = value
    End Sub
End Class
''' <summary>
''' Returns HeelAxisAngle, which InstanceHolder118 sets.
''' </summary>
Friend NotInheritable Class InstanceHolder119
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.HeelAxisAngle
    End Function
End Class
''' <summary>
''' Returns the Foot's HeelHeight as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder189
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.HeelHeight
    End Function
End Class
''' <summary>
''' Returns the Foot's IsLeft flag.
''' </summary>
Friend NotInheritable Class InstanceHolder205
    Friend Shared Function GetValue(foot As Foot) As Boolean
        Return foot.IsLeft
    End Function
End Class
''' <summary>
''' Sets FootID; InstanceHolder196 reads it back.
''' </summary>
Friend NotInheritable Class InstanceHolder195
    Friend Shared Sub SetValue(foot As Foot, value As Guid)
        foot.FootID = value
    End Sub
End Class
''' <summary>
''' Returns FootID, which InstanceHolder195 sets.
''' </summary>
Friend NotInheritable Class InstanceHolder196
    Friend Shared Function GetValue(foot As Foot) As Guid
        Return foot.FootID
    End Function
End Class
''' <summary>
''' Sets PodologyMesh to the given Mesh reference; InstanceHolder198 reads it back.
''' </summary>
Friend NotInheritable Class InstanceHolder197
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Mesh)
        foot.PodologyMesh = value
    End Sub
End Class
''' <summary>
''' Returns PodologyMesh as the Foot holds it.
''' </summary>
Friend NotInheritable Class InstanceHolder198
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Mesh
        Return foot.PodologyMesh
    End Function
End Class
''' <summary>
''' Sets FootOriginal from a Mesh; this property is separate from PodologyMesh.
''' </summary>
Friend NotInheritable Class InstanceHolder228
    Friend Shared Sub SetValue(foot As Foot, value As Rhino.Geometry.Mesh)
        foot.FootOriginal = value
    End Sub
End Class
''' <summary>
''' Calls Foot.SplitFoot and returns the Mesh it produces.
''' </summary>
Friend NotInheritable Class InstanceHolder218
    Friend Shared Function GetValue(foot As Foot) As Rhino.Geometry.Mesh
        Return foot.SplitFoot()
    End Function
End Class
''' <summary>
''' Runs Orient3DFoot on the given Foot.
''' </summary>
Friend NotInheritable Class InstanceHolder219
    Friend Shared Sub Invoke(foot As Foot)
        foot.Orient3DFoot()
    End Sub
End Class
''' <summary>
''' Runs CalculateXYVersionsOfLandmarks on the given Foot.
''' </summary>
Friend NotInheritable Class InstanceHolder220
    Friend Shared Sub Invoke(foot As Foot)
        foot.CalculateXYVersionsOfLandmarks()
    End Sub
End Class
''' <summary>
''' Calls the shared BrepOperations.ResetDocumentObjects for a document; no Foot is involved.
''' </summary>
Friend NotInheritable Class InstanceHolder221
    Friend Shared Sub Invoke(doc As Rhino.RhinoDoc)
        BrepOperations.ResetDocumentObjects(doc)
    End Sub
End Class
''' <summary>
''' Returns CompensateForSockThickness; InstanceHolder114 returns OffsetModelSockThickness from the
''' same settings.
''' </summary>
Friend NotInheritable Class InstanceHolder113
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.CompensateForSockThickness
    End Function
End Class
''' <summary>
''' Returns OffsetModelSockThickness as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder114
    Friend Shared Function GetValue(s As DocumentSettings) As Double
        Return s.OffsetModelSockThickness
    End Function
End Class
''' <summary>
''' Returns the ReduceFootMesh flag from DocumentSettings.
''' </summary>
Friend NotInheritable Class InstanceHolder193
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.ReduceFootMesh
    End Function
End Class
''' <summary>
''' Returns FootMeshEdgeCount as an Integer.
''' </summary>
Friend NotInheritable Class InstanceHolder194
    Friend Shared Function GetValue(s As DocumentSettings) As Integer
        Return s.FootMeshEdgeCount
    End Function
End Class
''' <summary>
''' Returns the MapYToZ flag from DocumentSettings.
''' </summary>
Friend NotInheritable Class InstanceHolder199
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.MapYToZ
    End Function
End Class
''' <summary>
''' Returns FootModelRequiresScaling, with a Double return type here.
''' </summary>
Friend NotInheritable Class InstanceHolder200
    Friend Shared Function GetValue(s As DocumentSettings) As Double
        Return s.FootModelRequiresScaling
    End Function
End Class
''' <summary>
''' Returns FootModelScaleAmountToScaleBy as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder201
    Friend Shared Function GetValue(s As DocumentSettings) As Double
        Return s.FootModelScaleAmountToScaleBy
    End Function
End Class
''' <summary>
''' Returns PosturePreadjusted, with a Double return type here.
''' </summary>
Friend NotInheritable Class InstanceHolder203
    Friend Shared Function GetValue(s As DocumentSettings) As Double
        Return s.PosturePreadjusted
    End Function
End Class
''' <summary>
''' Returns the GroundPlaneIsAlreadyOnXYPlane flag.
''' </summary>
Friend NotInheritable Class InstanceHolder204
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.GroundPlaneIsAlreadyOnXYPlane
    End Function
End Class
''' <summary>
''' Returns the Landmarking3D flag from DocumentSettings.
''' </summary>
Friend NotInheritable Class InstanceHolder209
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.Landmarking3D
    End Function
End Class
''' <summary>
''' Runs Mesh.ShrinkWrap with the given ShrinkWrapParameters and returns the mesh it produces.
''' </summary>
Friend NotInheritable Class InstanceHolder202
    Friend Shared Function GetValue(mesh As Rhino.Geometry.Mesh, parameters As Rhino.Geometry.ShrinkWrapParameters) As Rhino.Geometry.Mesh
        Return mesh.ShrinkWrap(parameters)
    End Function
End Class
''' <summary>
''' Returns the result of Mesh.Duplicate typed as GeometryBase, so a caller that needs a Mesh must
''' cast it back.
''' </summary>
Friend NotInheritable Class InstanceHolder206
    Friend Shared Function GetValue(mesh As Rhino.Geometry.Mesh) As Rhino.Geometry.GeometryBase
        Return mesh.Duplicate()
    End Function
End Class
''' <summary>
''' Reads RhinoObject.NextRuntimeSerialNumber, the runtime serial number Rhino will give the next
''' object it creates; objects added after this read get serials at or above it, so
''' InstanceHolder208 can look them up.
''' </summary>
Friend NotInheritable Class InstanceHolder207
    Friend Shared Function GetValue() As UInteger
        Return Rhino.DocObjects.RhinoObject.NextRuntimeSerialNumber
    End Function
End Class
''' <summary>
''' Looks up a document object by its runtime serial number with ObjectTable.Find.
''' </summary>
Friend NotInheritable Class InstanceHolder208
    Friend Shared Function GetValue(objects As Rhino.DocObjects.Tables.ObjectTable, serialNumber As UInteger) As Rhino.DocObjects.RhinoObject
        Return objects.Find(serialNumber)
    End Function
End Class
''' <summary>
''' Returns Line.Direction, the end point minus the start point, not normalized; for example, a line
''' from (0,0,0) to (3,4,0) gives (3,4,0), whose length is 5.
''' </summary>
Friend NotInheritable Class InstanceHolder223
    Friend Shared Function GetValue(line As Rhino.Geometry.Line) As Rhino.Geometry.Vector3d
        Return line.Direction
    End Function
End Class

''' <summary>
''' IsActive and GetValue both return a Last's Positioned flag.
''' </summary>
Friend NotInheritable Class InstanceHolder0082
    Friend Shared Function IsActive(o As Last) As Boolean
        Return o.Positioned
    End Function
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.Positioned
    End Function
End Class

''' <summary>
''' Returns a Last's CAmaxyCPp as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0042
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmaxyCPp
    End Function
End Class

''' <summary>
''' Returns a Last's CAmaxyCpa as a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0052
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmaxyCpa
    End Function
End Class

''' <summary>
''' Sets a Last's MlRollHeight; InstanceHolder0073 sets MlRollHeightMult separately.
''' </summary>
Friend NotInheritable Class InstanceHolder0063
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MlRollHeight = value
    End Sub
End Class

''' <summary>
''' Sets a Last's MlRollHeightMult from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0073
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MlRollHeightMult = value
    End Sub
End Class

''' <summary>
''' Sets a Last's AOGMcMp from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0083
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.AOGMcMp = value
    End Sub
End Class

''' <summary>
''' Sets a Last's BGCdmsCPi from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0093
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.BGCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Returns a Last's MakeSubD flag.
''' </summary>
Friend NotInheritable Class InstanceHolder0102
    Friend Shared Function IsEnabled(o As Last) As Boolean
        Return o.MakeSubD
    End Function
End Class

''' <summary>
''' Sets a Last's BGCdmsCPs from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0103
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.BGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Sets a Last's BGCdlsCPi from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0113
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.BGCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Returns a Last's BuildCreditUsed flag.
''' </summary>
Friend NotInheritable Class InstanceHolder0122
    Friend Shared Function GetFlag(o As Last) As Boolean
        Return o.BuildCreditUsed
    End Function
End Class

''' <summary>
''' Sets a Last's BGCdlsCPs from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0123
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.BGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Sets InstepGirthConcaveAngleLateral; InstanceHolder0143 sets its Mult counterpart.
''' </summary>
Friend NotInheritable Class InstanceHolder0133
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirthConcaveAngleLateral = value
    End Sub
End Class

''' <summary>
''' Sets InstepGirthConcaveAngleLateralMult from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0143
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirthConcaveAngleLateralMult = value
    End Sub
End Class

''' <summary>
''' GetFlag, IsEnabled and Check all return a Last's MorphCreditUsed, so the three always agree.
''' </summary>
Friend NotInheritable Class InstanceHolder0152
    Friend Shared Function GetFlag(o As Last) As Boolean
        Return o.MorphCreditUsed
    End Function
    Friend Shared Function IsEnabled(o As Last) As Boolean
        Return o.MorphCreditUsed
    End Function
    Friend Shared Function Check(o As Last) As Boolean
        Return o.MorphCreditUsed
    End Function
End Class

''' <summary>
''' Sets InstepGirthConcaveAngleMedial; InstanceHolder0163 sets its Mult counterpart.
''' </summary>
Friend NotInheritable Class InstanceHolder0153
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Returns a Last's PrePartitionLast flag.
''' </summary>
Friend NotInheritable Class InstanceHolder0162
    Friend Shared Function GetFlag(o As Last) As Boolean
        Return o.PrePartitionLast
    End Function
End Class

''' <summary>
''' Sets InstepGirthConcaveAngleMedialMult from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0163
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirthConcaveAngleMedialMult = value
    End Sub
End Class

''' <summary>
''' Sets a Last's AW3cIcIp from a Double.
''' </summary>
Friend NotInheritable Class InstanceHolder0173
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.AW3cIcIp = value
    End Sub
End Class
