' Prompts the user on Rhino's command line for an object, a string option or a Boolean option, and
' clears plug-in objects from a document. Each picker builds one GetObject or GetOption, runs it
' once, and turns a non-success command result into Guid.Empty, Nothing or False. Both reset
' functions call Reset on the outline, contour, section and guide tools held by
' PlugInState.Instance before deleting any objects. SampleCurveOnSurface pulls a curve onto a
' surface by sampling it and interpolating a new curve through the pulled points.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Partial Module BrepOperations

    Friend Function PickObjectId(doc As RhinoDoc, ByVal sMsg As String, ByVal ot As ObjectType) As Guid
        Dim go As New Rhino.Input.Custom.GetObject()
        go.SetCommandPrompt(sMsg)
        go.GeometryFilter = ot
        go.EnablePreSelect(True, True)
        ' A minimum of one and a maximum of zero means there is no upper limit, and preselected
        ' objects are accepted, but only the first object's id is returned.
        go.GetMultiple(1, 0)

        If go.CommandResult() <> Rhino.Commands.Result.Success Then
            Return Guid.Empty
        Else
            Return go.Object(0).ObjectId
        End If
    End Function

    Friend Function PickStringOption(ByVal stuffies As String(), ByVal sMsg As String) As String
        Dim go As New Rhino.Input.Custom.GetOption

        For Each a As String In stuffies
            go.AddOption(a)
        Next

        go.SetCommandPrompt(sMsg)
        ' The first entry becomes the default, so stuffies must hold at least one element or this
        ' indexing throws.
        go.SetDefaultString(stuffies(0))
        Dim go_result As Rhino.Input.GetResult = go.Get()

        If go.CommandResult() <> Rhino.Commands.Result.Success Then
            Return Nothing
        End If

        If go.CommandResult() = Rhino.Commands.Result.Success Then
            Dim chosen As CommandLineOption = go.Option()
            ' When the input is a string rather than a clicked option, for example when the
            ' default is accepted, Option() is Nothing and the string result is returned instead.
            If chosen Is Nothing Then
                Return go.StringResult()
            End If
            Return chosen.EnglishName
        Else
            Return Nothing
        End If

    End Function

    Friend Function PickStringOptionOrDefault(ByVal stuffies As String(), ByVal sMsg As String, ByVal EXAMPLE As String) As String
        Dim holdString As String
        Dim go As New Rhino.Input.Custom.GetOption

        For Each a As String In stuffies
            go.AddOption(a)
        Next

        go.SetCommandPrompt(sMsg)
        go.SetDefaultString(stuffies(0))
        Dim go_result As Rhino.Input.GetResult = go.Get()

        If go.CommandResult() <> Rhino.Commands.Result.Success Then
            Return Nothing
        End If

        If go.CommandResult() = Rhino.Commands.Result.Success Then
            Try
                ' If no option was clicked, Option() is Nothing and the member access throws, so
                ' the catch substitutes EXAMPLE. A cancel never reaches here, because it already
                ' returned Nothing above.
                holdString = go.Option().EnglishName
            Catch ex As Exception
                holdString = EXAMPLE
            End Try
        Else
            holdString = EXAMPLE
        End If

        Return holdString

    End Function

    Friend Function PickBoolOption(ByVal stuffies As Boolean(), ByVal sMsg As String) As Boolean
        Dim go As New Rhino.Input.Custom.GetOption

        For Each value As Boolean In stuffies
            ' CStr turns True into "True", so the option names are the words True and False.
            Dim myBool As String = CStr(value)
            go.AddOption(myBool)
        Next

        go.SetCommandPrompt(sMsg)
        go.SetDefaultString(CStr(stuffies(0)))
        Dim go_result As Rhino.Input.GetResult = go.Get()

        If go.CommandResult() <> Rhino.Commands.Result.Success Then
            Return False
        End If

        If go.CommandResult() = Rhino.Commands.Result.Success Then
            Dim chosen As CommandLineOption = go.Option()
            If chosen Is Nothing Then
                ' CBool parses the typed text and throws InvalidCastException for text that is not
                ' a Boolean.
                Return CBool(go.StringResult())
            End If
            Return CBool(chosen.EnglishName)
        Else
            Return False
        End If

    End Function

    Public Function UpdateDocumentObjectStrings(ByVal doc As RhinoDoc) As Boolean
        PlugInState.Instance.OutlineTool.Reset(doc)
        PlugInState.Instance.ContourTool.Reset(doc)
        PlugInState.Instance.SectionTool.Reset(doc)
        PlugInState.Instance.GuideObjects.Reset(doc)

        For Each obj As RhinoObject In doc.Objects
            ' The three guide objects are skipped by id, so they survive even on a listed layer.
            If obj.Id <> PlugInState.Instance.GuideObjects.FirstId And obj.Id <> PlugInState.Instance.GuideObjects.SecondId And obj.Id <> PlugInState.Instance.GuideObjects.ThirdId Then
                Dim layerIndex As Integer = obj.Attributes.LayerIndex
                Dim layerName As String = doc.Layers(layerIndex).Name
                ' Only objects whose layer name matches an entry here are deleted; objects on
                ' other layers are kept.
                Dim layerNames As String() = New String(14) {"Layer01", "Layer02", "Layer03", "Layer04", "Layer05", "Layer06", "Layer07", "Layer08", "Layer05", "Layer09", "Layer10", "Layer11", "Layer12", "Layer13", "Layer14"}
                For Each name As String In layerNames
                    If name = layerName Then
                        doc.Objects.Delete(obj, True)
                    End If
                Next
            End If
        Next

        Return True
    End Function

    Public Function ResetDocumentObjects(ByVal doc As RhinoDoc) As Boolean
        PlugInState.Instance.OutlineTool.Reset(doc)
        PlugInState.Instance.ContourTool.Reset(doc)
        PlugInState.Instance.SectionTool.Reset(doc)
        PlugInState.Instance.GuideObjects.Reset(doc)

        For Each obj As RhinoObject In doc.Objects
            doc.Objects.Delete(obj, True)
        Next

        Return True
    End Function

    Public Function SampleCurveOnSurface(ByVal srf As Surface, ByVal crv As Curve) As Curve
        ' With includeEnds True, an open curve yields 101 parameters and a closed one yields 100.
        Dim parameters As Double() = crv.DivideByCount(100, True)
        Dim points As New List(Of Point3d)
        Dim u As Double
        Dim v As Double
        ' GetUpperBound gives the last index, for example 100 for 101 parameters.
        Dim lastIndex As Integer = parameters.GetUpperBound(0)

        For i As Integer = 0 To lastIndex
            ' ClosestPoint fills u and v by reference, and PointAt turns them back into a point
            ' lying on the surface.
            srf.ClosestPoint(crv.PointAt(parameters(i)), u, v)
            points.Add(srf.PointAt(u, v))
        Next

        ' A degree-3 curve is interpolated through the pulled points, so it passes through every
        ' sample.
        Return Curve.CreateInterpolatedCurve(points, 3)
    End Function
End Module
