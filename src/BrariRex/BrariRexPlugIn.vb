' Defines Rhino commands that each build their results from the plug-in object returned by
' SingletonHolder455.GetPlugIn. CreateUpperBodies, AddMetpad and AddSandalGroove start the same
' way: a check through SingletonHolder471.tau that calls SingletonHolder472.taw and ends the
' command on a match, then the tay and tbc calls, then a busy query on the document settings that
' shows a message and stops. After that, CreateUpperBodies adds spheres at the selected points,
' and AddMetpad offsets a line of the active last, projects it onto the active insert, changes the
' insert's attributes and prints sizes. DeactivatebravoTor instead sends a DeactivateModel built
' from a stored key and then resets the stored value. Each class keeps its most recently
' constructed instance in a shared field that Instance returns.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports SKM.V3.Models

Namespace BrariRex
''' <summary>
''' Command that places one sphere on each selected point object, with a radius derived from the
''' local shank value.
''' </summary>
<CommandStyle(Rhino.Commands.Style.ScriptRunner)>
Public Class CreateUpperBodies
    Inherits Rhino.Commands.Command
    ''' <summary>
    ''' Every constructor call overwrites this field, so Instance returns the newest command object,
    ''' or Nothing before any has been created.
    ''' </summary>
    Private Shared _instance As CreateUpperBodies
    Public Sub New()
        _instance = Me
    End Sub
    Public Overloads Shared ReadOnly Property Instance() As CreateUpperBodies
        Get
            Return _instance
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.sus(19916)
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result
        Dim upperPoint As Rhino.Geometry.Point
        Dim upperLocation As Point3d
        Dim upperSphere As Sphere

        ' The inner If turns tau's Boolean into 1 or 0 so it can be compared with the table
        ' integer; on a match taw runs and the command returns the Result cast from suw(1) without
        ' touching the document.
        If If(SingletonHolder471.tau(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.suw(0) Then
            SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If
        ' This second check applies only to this command: a tis result other than suw(0) shows a
        ' message and returns Success, so the command reports success although it created nothing.
        If SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(27246), IntTable.suw(0) <> 0) <> IntTable.suw(0) Then
            SingletonHolder478.tbi(StringTable.sus(27109), CType(IntTable.suw(0), MsgBoxStyle), Nothing)
            Return Rhino.Commands.Result.Success
        End If

        ' These two state calls run before the busy check, so their effects stay in place even
        ' when the command then stops at isBusy.
        SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
        SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.suw(2) <> 0)
        Dim isBusy As Boolean = SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))
        If isBusy Then
            SingletonHolder478.tbi(StringTable.sus(26804), CType(IntTable.suw(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        Dim currentLast As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
        Dim currentInsert As Insert = SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())
        Dim currentFoot As Foot = SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())
        ' shank is the only input to the sphere size. VB's / operator always divides as floating
        ' point, so an odd value is not truncated: for example 3 / 2 gives 1.5.
        Dim shank As Integer = IntTable.suw(1)
        ' il.toa filters the document's object table with two table-derived flags, and the loop
        ' enumerates its result once; items can be of any object type because each one is cast
        ' separately below.
        Dim selectedObjects As IEnumerable(Of RhinoObject) = il.toa(DocumentAccess2.GetObjects(doc), IntTable.suw(0) <> 0, IntTable.suw(0) <> 0)

        For Each selectedObject As RhinoObject In selectedObjects
            ' TryCast gives Nothing for any selected object that is not a point; such objects are passed over.
            upperPoint = TryCast(DimensionCaster.tmi(selectedObject), Rhino.Geometry.Point)
            If upperPoint Is Nothing Then Continue For
            ' Each sphere is centred on the point's location and added through aaf.uxb to the same
            ' object table that supplied the selection; no redraw or selection change follows in
            ' this method.
            upperLocation = PointObjectLocator.uwz(upperPoint)
            upperSphere = New Sphere(upperLocation, shank / IntTable.suz(1))
            aaf.uxb(DocumentAccess2.GetObjects(doc), upperSphere)
        Next
        Return CType(IntTable.suw(0), Rhino.Commands.Result)
    End Function

End Class

''' <summary>
''' Command that sends a request built from the stored licenseKey and then resets the stored value
''' the same way whatever the response code.
''' </summary>
<System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c779")>
<CommandStyle(Rhino.Commands.Style.ScriptRunner)>
Public Class DeactivatebravoTor
    Inherits Rhino.Commands.Command
    Private Shared _instance As DeactivatebravoTor
    Public Sub New()
        _instance = Me
    End Sub
    Public Overloads Shared ReadOnly Property Instance() As DeactivatebravoTor
        Get
            Return _instance
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.sus(19766)
        End Get
    End Property
    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

        ' lu is assigned only in the three request branches. The Else branch returns first, so lu
        ' is always set when the response check reads it.
        Dim lu As SKM.V3.Models.BasicResult
        ' The key is read through DataClient.uxf under the StringTable.sus(19497) name, and the
        ' same name is used when the value is overwritten after the request.
        Dim licenseKey As String = DataClient.uxf(ByteSource.uxd(SingletonHolder455.GetPlugIn()), StringTable.sus(19497))
        Dim accessToken As String = StringTable.sus(19481)
        ' The three tis checks are tried in order against different table strings, and the first
        ' match decides the value handed to KeyModelIndexSetter.uxl (suw(20), suw(21) or suw(22));
        ' if none matches, no request is sent.
        If SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(19331), IntTable.suw(0) <> 0) = IntTable.suw(0) Then
            ' Every branch builds a new model in the same order (create, set the key, set the
            ' index, set the uxp value from UnitResolver.uxn(suw(4))) and then sends it with
            ' accessToken. Only the index differs between branches.
            Dim model As DeactivateModel = aai.uxh()
            KeyModelNameSetter.uxj(model, licenseKey)
            KeyModelIndexSetter.uxl(model, IntTable.suw(20))
            aam.uxp(model, UnitResolver.uxn(IntTable.suw(4)))
            lu = aan.uxr(accessToken, model)
        ElseIf SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(18986), IntTable.suw(0) <> 0) = IntTable.suw(0) Then
            Dim model As DeactivateModel = aai.uxh()
            KeyModelNameSetter.uxj(model, licenseKey)
            KeyModelIndexSetter.uxl(model, IntTable.suw(21))
            aam.uxp(model, UnitResolver.uxn(IntTable.suw(4)))
            lu = aan.uxr(accessToken, model)
        ElseIf SingletonHolder574.tis(SingletonHolder573.tiq(SingletonHolder455.GetPlugIn()), StringTable.sus(26325), IntTable.suw(0) <> 0) = IntTable.suw(0) Then
            Dim model As DeactivateModel = aai.uxh()
            KeyModelNameSetter.uxj(model, licenseKey)
            KeyModelIndexSetter.uxl(model, IntTable.suw(22))
            aam.uxp(model, UnitResolver.uxn(IntTable.suw(4)))
            lu = aan.uxr(accessToken, model)
        Else
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        ' Both outcomes make the same uxv, uxx and uxz calls, so the stored key is replaced by
        ' StringTable.sus(26125) even when the response code does not match; only the console text
        ' written by uyb differs.
        If CInt(ResponseReader.uxt(lu)) = IntTable.suw(0) Then
            DocumentOptions.uxv(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
            MessageDialogs.uxx(SingletonHolder455.GetPlugIn(), StringTable.sus(26125))
            aar.uxz(ByteSource.uxd(SingletonHolder455.GetPlugIn()), StringTable.sus(19497), StringTable.sus(26125))
            ConsoleOutput.uyb(StringTable.sus(26230))
        Else
            DocumentOptions.uxv(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
            MessageDialogs.uxx(SingletonHolder455.GetPlugIn(), StringTable.sus(26125))
            aar.uxz(ByteSource.uxd(SingletonHolder455.GetPlugIn()), StringTable.sus(19497), StringTable.sus(26125))
            ConsoleOutput.uyb(StringTable.sus(26023))
        End If
        Return CType(IntTable.suw(0), Rhino.Commands.Result)
    End Function

End Class

''' <summary>
''' Command that derives a curve from the active last, projects it onto the active insert, updates
''' that insert's attributes and prints two scaled sizes and a point.
''' </summary>
<System.Runtime.InteropServices.Guid("fe6f47eb-0977-419b-8903-a7c61c191bd2")>
<CommandStyle(Rhino.Commands.Style.ScriptRunner)>
Public Class AddMetpad
    Inherits Rhino.Commands.Command
    Private Shared _instance As AddMetpad
    Public Sub New()
        _instance = Me
    End Sub
    Public Overloads Shared ReadOnly Property Instance() As AddMetpad
        Get
            Return _instance
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.sus(19305)
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

        Dim metpadCurve As NurbsCurve
        Dim extendedCurve As NurbsCurve
        Dim projectedCurve As Curve
        Dim midPoint As Point3d
        Dim metpadAttributes As Object
        Dim firstScale As Double
        Dim secondScale As Double
        Dim isBusy As Boolean
        Dim baseLine As Line

        If If(SingletonHolder471.tau(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.suw(0) Then
            SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
        SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.suw(2) <> 0)
        isBusy = SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))
        If isBusy Then
            SingletonHolder478.tbi(StringTable.sus(18490), CType(IntTable.suw(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        ' This tyd call is paired with the tyd calls using the other flag expression, and both
        ' returns after this point make that second call first. If code between them throws, the
        ' second call is skipped.
        DisplayRefresher.tyd(SingletonHolder531.tfk(doc), IntTable.suw(0) <> 0)
        ' The line runs between the points GetStartPoint returns for aat.uyd and aau.uyf of the
        ' active last, fetched separately for each end.
        baseLine = New Line(PointReader.GetStartPoint(aat.uyd(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))), PointReader.GetStartPoint(aau.uyf(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn()))))
        metpadCurve = CurveConverter2.ToNurbsCurve(baseLine)
        ' The translation's X component is the negated product of the foot's uyh value and
        ' suz(33), while Y and Z both take suz(13), so the offset scales with the foot.
        SurfaceSetter.Translate(metpadCurve, New Vector3d(-ScaleCalculator.uyh(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())) * IntTable.suz(33), IntTable.suz(13), IntTable.suz(13)))
        ' Extend is applied at the CurveEnd cast from suw(1), by suz(0), with the style cast from
        ' suw(0), and the extended curve is converted back to NURBS for the projection.
        extendedCurve = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(metpadCurve, CType(IntTable.suw(1), CurveEnd), IntTable.suz(0), CType(IntTable.suw(0), CurveExtensionStyle)))
        ' Only the first projected curve is used. An empty projection result ends the command,
        ' with the paired redraw call made first.
        Dim projectedCurves As Curve() = aax.uyl(extendedCurve, BrepConverter.ukn(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())), NullVectorSource.tjs(), IntTable.suz(16))
        If projectedCurves.Length = 0 Then
            DisplayRefresher.tyd(SingletonHolder531.tfk(doc), IntTable.suw(2) <> 0)
            Return Rhino.Commands.Result.Failure
        End If
        projectedCurve = projectedCurves(IntTable.suw(0))
        ' Half of the curve's length, computed by dividing by suz(1), goes to ubd. The point is
        ' used only in the prompt text and not to place any geometry.
        midPoint = CurveParameterPoint.ubd(projectedCurve, CurveLengthCalculator.GetLength(projectedCurve) / IntTable.suz(1))
        metpadAttributes = DynamicValueHelper.tpg(AttributeBuilder.tyf(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))

        ' New Object(n - 1) creates n elements. Only index suw(0) is filled, and the others stay
        ' Nothing when ujd invokes the member named by StringTable.sus(18531) on the late-bound
        ' attributes.
        Dim callArguments As Object() = New Object(IntTable.suw(2) - 1) {}
        callArguments(IntTable.suw(0)) = StringTable.sus(17976)
        ComCommandInvoker.ujd(metpadAttributes, Nothing, StringTable.sus(18531), callArguments, Nothing, Nothing)

        ' metpadAttributes is typed Object, so this CType needs the late-bound value to really be
        ' ObjectAttributes or it throws InvalidCastException. The target is the object that
        ' aay.uyn gives for the active insert.
        DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), aay.uyn(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())), CType(metpadAttributes, ObjectAttributes), IntTable.suw(2) <> 0)
        ' Both sizes scale the foot's uyh value by different table factors and appear only in the
        ' prompt message.
        firstScale = ScaleCalculator.uyh(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())) * IntTable.suz(2)
        secondScale = ScaleCalculator.uyh(SingletonHolder479.tbk(SingletonHolder455.GetPlugIn())) * IntTable.suz(49)

        ' Slots are filled by table index in a non-sequential order before StringJoiner.uqz joins
        ' the whole array into a single prompt line.
        Dim messageParts As String() = New String(IntTable.suw(14) - 1) {}
        messageParts(IntTable.suw(0)) = StringTable.sus(17921)
        messageParts(IntTable.suw(2)) = NumberFormatter.ToText(firstScale)
        messageParts(IntTable.suw(4)) = StringTable.sus(17985)
        messageParts(IntTable.suw(1)) = NumberFormatter.ToText(secondScale)
        messageParts(IntTable.suw(5)) = StringTable.sus(17833)
        messageParts(IntTable.suw(6)) = midPoint.ToString()
        messageParts(IntTable.suw(7)) = StringTable.sus(17808)
        CommandPrompt2.tny(StringJoiner.uqz(messageParts), IntTable.suw(0) <> 0)

        ' The object found for the same aay.uyn value is cast with TryCast, so a non-Brep geometry
        ' reaches ObjectAttacher.Invoke as Nothing.
        ObjectAttacher.Invoke(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()), TryCast(DimensionCaster.tmi(DimensionFactory2.ujj(DocumentAccess2.GetObjects(doc), aay.uyn(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn())))), Brep))
        DisplayRefresher.tyd(SingletonHolder531.tfk(doc), IntTable.suw(2) <> 0)
        ' tio runs after the closing tyd call, on the same value that tfk gives for the document.
        SingletonHolder572.tio(SingletonHolder531.tfk(doc))

        Return CType(IntTable.suw(0), Rhino.Commands.Result)
    End Function
End Class

''' <summary>
''' Runs only the shared check, the two state calls and the busy query, and creates nothing in this
''' method. It has no CommandStyle attribute, unlike the other commands here, so Rhino runs it with
''' the default style.
''' </summary>
<System.Runtime.InteropServices.Guid("f19af653-0284-4829-bf13-5f1712c6ff57")>
Public Class AddSandalGroove
    Inherits Rhino.Commands.Command
    Private Shared _instance As AddSandalGroove
    Public Sub New()
        _instance = Me
    End Sub
    Public Overloads Shared ReadOnly Property Instance() As AddSandalGroove
        Get
            Return _instance
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.sus(17911)
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result
        Dim isBusy As Boolean

        If If(SingletonHolder471.tau(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.suw(0) Then
            SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), IntTable.suw(0) <> 0)
        SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.suw(2) <> 0)
        isBusy = SingletonHolder477.tbg(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))

        If isBusy Then
            SingletonHolder478.tbi(StringTable.sus(17574), CType(IntTable.suw(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.suw(1), Rhino.Commands.Result)
        End If

        Return CType(IntTable.suw(0), Rhino.Commands.Result)
    End Function

End Class
End Namespace
