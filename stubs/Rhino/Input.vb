' Stand-in for the CAD host's API (RhinoCommon), namespaces Rhino.Input and Rhino.Input.Custom: prompts.
' Answers come from the input script the host was given (InputScript, one answer a line), else the prompt is cancelled.
' Answers: a number; a point "x,y,z"; yes/no (or the prompt's own words); an object's id or name, or "selected"
' (several objects: separated by ","); an option's name or "#N" (N counts from 1), with "=value" to set it;
' an empty line presses Enter; "cancel" cancels.
Imports System.Globalization
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace Rhino.Input

    Public Enum GetResult
        NoResult = 0
        Cancel = 1
        [Nothing] = 2
        [Option] = 3
        Number = 4
        Color = 5
        Undo = 6
        Miss = 7
        Point = 8
        Point2d = 9
        Line2d = 10
        Rectangle2d = 11
        [Object] = 12
        [String] = 13
        CustomMessage = 14
        Timeout = 15
        Circle = 16
        Plane = 17
        Cylinder = 18
        Sphere = 19
        Angle = 20
        Distance = 21
        Direction = 22
        Frame = 23
        ExitRhino = &HFFFFFFF
    End Enum

    ''' <summary>The host's input script: the answers the prompts take, in order.</summary>
    Public NotInheritable Class InputScript
        Private Shared ReadOnly _answers As New List(Of String)

        Private Sub New()
        End Sub

        ''' <summary>Sets the answers (replacing any left over).</summary>
        Public Shared Sub Load(answers As IEnumerable(Of String))
            _answers.Clear()
            If answers IsNot Nothing Then _answers.AddRange(answers)
        End Sub

        ''' <summary>Puts answers before the ones waiting (a macro's words after its command name).</summary>
        Public Shared Sub Push(answers As IEnumerable(Of String))
            _answers.InsertRange(0, answers)
        End Sub

        ''' <summary>Drops the first n answers (a macro's words its command left unused).</summary>
        Friend Shared Sub DropFirst(n As Integer)
            If n > 0 Then _answers.RemoveRange(0, Math.Min(n, _answers.Count))
        End Sub

        Public Shared ReadOnly Property Count As Integer
            Get
                Return _answers.Count
            End Get
        End Property

        ''' <summary>Takes the next answer and echoes it after the prompt; False when none is left.</summary>
        Friend Shared Function TryNext(prompt As String, ByRef answer As String) As Boolean
            If _answers.Count = 0 Then
                RhinoApp.WriteLine(prompt & ": (no answer, cancelled)")
                Return False
            End If
            answer = _answers(0).Trim()
            _answers.RemoveAt(0)
            RhinoApp.WriteLine(prompt & ": " & answer)
            Return Not String.Equals(answer, "cancel", StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Shared Function ParseDouble(s As String, ByRef value As Double) As Boolean
            Return Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, value)
        End Function

        Friend Shared Function ParsePoint(s As String, ByRef point As Point3d) As Boolean
            Dim parts As String() = s.Split(","c)
            If parts.Length < 2 OrElse parts.Length > 3 Then Return False
            Dim c(2) As Double
            For i As Integer = 0 To parts.Length - 1
                If Not ParseDouble(parts(i).Trim(), c(i)) Then Return False
            Next
            point = New Point3d(c(0), c(1), c(2))
            Return True
        End Function

        Friend Shared Function ParseBool(s As String, offValue As String, onValue As String, ByRef value As Boolean) As Boolean
            Select Case s.ToLowerInvariant()
                Case "yes", "y", "true", "on", "1" : value = True : Return True
                Case "no", "n", "false", "off", "0" : value = False : Return True
            End Select
            If Not String.IsNullOrEmpty(onValue) AndAlso String.Equals(s, onValue, StringComparison.OrdinalIgnoreCase) Then value = True : Return True
            If Not String.IsNullOrEmpty(offValue) AndAlso String.Equals(s, offValue, StringComparison.OrdinalIgnoreCase) Then value = False : Return True
            Return False
        End Function

        ''' <summary>The objects an answer names: ids, names or "selected", filtered by type (a filter of 0, like the host's, lets any object through).</summary>
        Friend Shared Function ParseObjects(s As String, filter As ObjectType) As List(Of ObjRef)
            Dim refs As New List(Of ObjRef)
            Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
            If doc Is Nothing Then Return refs
            For Each part As String In s.Split(","c)
                Dim word As String = part.Trim()
                Dim found As IEnumerable(Of RhinoObject)
                Dim id As Guid
                If Guid.TryParse(word, id) Then
                    found = doc.Objects.Where(Function(o) o.Id = id)
                ElseIf String.Equals(word, "selected", StringComparison.OrdinalIgnoreCase) Then
                    found = doc.Objects.GetSelectedObjects(False, False)
                Else
                    found = doc.Objects.Where(Function(o) String.Equals(o.Name, word, StringComparison.OrdinalIgnoreCase))
                End If
                For Each o As RhinoObject In found
                    If filter = ObjectType.AnyObject OrElse filter = 0 OrElse (o.ObjectType And filter) <> 0 Then refs.Add(New ObjRef(o))
                Next
            Next
            Return refs
        End Function
    End Class

    ''' <summary>The host's one-call prompts.</summary>
    Public NotInheritable Class RhinoGet
        Private Sub New()
        End Sub

        Private Shared Function Answer(prompt As String, acceptNothing As Boolean, ByRef text As String) As Result
            If Not InputScript.TryNext(prompt, text) Then Return Result.Cancel
            If text.Length = 0 Then Return If(acceptNothing, Result.Nothing, Result.Cancel)
            Return Result.Success
        End Function

        Public Shared Function GetOneObject(prompt As String, acceptNothing As Boolean, filter As ObjectType, ByRef rhObject As ObjRef) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Dim refs As List(Of ObjRef) = InputScript.ParseObjects(text, filter)
            If refs.Count = 0 Then Return Result.Cancel
            rhObject = refs(0)
            Return Result.Success
        End Function

        Public Shared Function GetMultipleObjects(prompt As String, acceptNothing As Boolean, filter As ObjectType, ByRef rhObjects As ObjRef()) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Dim refs As List(Of ObjRef) = InputScript.ParseObjects(text, filter)
            If refs.Count = 0 Then Return Result.Cancel
            rhObjects = refs.ToArray()
            Return Result.Success
        End Function

        Public Shared Function GetPoint(prompt As String, acceptNothing As Boolean, ByRef point As Point3d) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Return If(InputScript.ParsePoint(text, point), Result.Success, Result.Cancel)
        End Function

        ''' <summary>A point on a mesh: the answer's point, taken as it is (the stand-in does not project it).</summary>
        Public Shared Function GetPointOnMesh(meshObjectId As Guid, prompt As String, acceptNothing As Boolean, ByRef point As Point3d) As Result
            Return GetPoint(prompt, acceptNothing, point)
        End Function

        Public Shared Function GetNumber(prompt As String, acceptNothing As Boolean, ByRef outputNumber As Double) As Result
            Return GetNumber(prompt, acceptNothing, outputNumber, Double.MinValue, Double.MaxValue)
        End Function

        Public Shared Function GetNumber(prompt As String, acceptNothing As Boolean, ByRef outputNumber As Double, lowerLimit As Double, upperLimit As Double) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Dim v As Double
            ' An answer that is not a number, or that lies outside the limits, cancels the prompt
            ' here; Rhino instead reports the problem and asks again. The other RhinoGet prompts
            ' in this class also cancel on an answer they cannot read.
            If Not InputScript.ParseDouble(text, v) OrElse v < lowerLimit OrElse v > upperLimit Then Return Result.Cancel
            outputNumber = v
            Return Result.Success
        End Function

        Public Shared Function GetInteger(prompt As String, acceptNothing As Boolean, ByRef outputNumber As Integer) As Result
            Return GetInteger(prompt, acceptNothing, outputNumber, Integer.MinValue, Integer.MaxValue)
        End Function

        Public Shared Function GetInteger(prompt As String, acceptNothing As Boolean, ByRef outputNumber As Integer, lowerLimit As Integer, upperLimit As Integer) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Dim v As Integer
            If Not Integer.TryParse(text, NumberStyles.Integer, CultureInfo.InvariantCulture, v) OrElse v < lowerLimit OrElse v > upperLimit Then Return Result.Cancel
            outputNumber = v
            Return Result.Success
        End Function

        Public Shared Function GetBool(prompt As String, acceptNothing As Boolean, offPrompt As String, onPrompt As String, ByRef boolValue As Boolean) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r <> Result.Success Then Return r
            Return If(InputScript.ParseBool(text, offPrompt, onPrompt, boolValue), Result.Success, Result.Cancel)
        End Function

        Public Shared Function GetString(prompt As String, acceptNothing As Boolean, ByRef outputString As String) As Result
            Dim text As String = Nothing
            Dim r As Result = Answer(prompt, acceptNothing, text)
            If r = Result.Success Then outputString = text
            Return r
        End Function
    End Class

End Namespace

Namespace Rhino.Input.Custom

    Public Partial Class CommandLineOption
        Friend Sub New(englishName As String, index As Integer)
            Me.EnglishName = englishName
            Me.Index = index
        End Sub
        Public ReadOnly Property EnglishName As String
        Public ReadOnly Property Index As Integer
        ''' <summary>
        ''' This is always the English name here; in RhinoCommon it is the localized name, which
        ''' differs when Rhino runs in another language.
        ''' </summary>
        Public ReadOnly Property LocalName As String
            Get
                Return EnglishName
            End Get
        End Property
        Friend Property Value As Object
        Friend Property ToggleOff As String
        Friend Property ToggleOn As String
    End Class

    Public Partial Class OptionToggle
        Public Sub New(initialValue As Boolean, offValue As String, onValue As String)
            CurrentValue = initialValue
            Me.OffValue = offValue
            Me.OnValue = onValue
        End Sub
        Public Property CurrentValue As Boolean
        Friend ReadOnly Property OffValue As String
        Friend ReadOnly Property OnValue As String
    End Class

    Public Partial Class OptionDouble
        Private ReadOnly _lower As Double = Double.MinValue
        Private ReadOnly _upper As Double = Double.MaxValue
        Public Sub New(initialValue As Double)
            CurrentValue = initialValue
        End Sub
        Public Sub New(initialValue As Double, lowerLimit As Double, upperLimit As Double)
            CurrentValue = initialValue
            _lower = lowerLimit
            _upper = upperLimit
        End Sub
        Public Property CurrentValue As Double
        Friend Function Accepts(v As Double) As Boolean
            Return v >= _lower AndAlso v <= _upper
        End Function
    End Class

    Public Partial Class OptionInteger
        Private ReadOnly _lower As Integer = Integer.MinValue
        Private ReadOnly _upper As Integer = Integer.MaxValue
        Public Sub New(initialValue As Integer)
            CurrentValue = initialValue
        End Sub
        Public Sub New(initialValue As Integer, lowerLimit As Integer, upperLimit As Integer)
            CurrentValue = initialValue
            _lower = lowerLimit
            _upper = upperLimit
        End Sub
        Public Property CurrentValue As Integer
        Friend Function Accepts(v As Integer) As Boolean
            Return v >= _lower AndAlso v <= _upper
        End Function
    End Class

    ''' <summary>What the prompt classes share: prompt, options, defaults and the last answer.</summary>
    Public MustInherit Partial Class GetBaseClass
        Implements IDisposable

        Private ReadOnly _options As New List(Of CommandLineOption)
        Private _prompt As String = ""
        Private _acceptNothing As Boolean
        Private _acceptNumber As Boolean
        Private _defaultNumber As Double?
        Private _defaultString As String
        Private _option As CommandLineOption
        Protected _number As Double
        Protected _point As Point3d
        Protected _string As String
        Protected _result As GetResult = GetResult.NoResult

        Public Sub SetCommandPrompt(prompt As String)
            _prompt = prompt
        End Sub

        Public Sub AcceptNothing(enable As Boolean)
            _acceptNothing = enable
        End Sub

        Public Sub AcceptNumber(enable As Boolean, acceptZero As Boolean)
            ' acceptZero is ignored, so zero is taken as a number even when it is False;
            ' RhinoCommon rejects zero in that case.
            _acceptNumber = enable
        End Sub

        Public Sub SetDefaultNumber(defaultNumber As Double)
            _defaultNumber = defaultNumber
        End Sub

        Public Sub SetDefaultString(defaultValue As String)
            _defaultString = defaultValue
        End Sub

        Private Function AddOpt(englishName As String, value As Object) As Integer
            Dim o As New CommandLineOption(englishName, _options.Count + 1)
            o.Value = value
            _options.Add(o)
            Return o.Index
        End Function

        Public Function AddOption(englishOption As String) As Integer
            Return AddOpt(englishOption, Nothing)
        End Function

        ''' <summary>
        ''' The option's value text is dropped; RhinoCommon shows it beside the option name on the
        ''' command line.
        ''' </summary>
        Public Function AddOption(englishOption As String, englishOptionValue As String) As Integer
            Return AddOpt(englishOption, Nothing)
        End Function

        Public Function AddOptionToggle(englishName As String, ByRef toggleValue As OptionToggle) As Integer
            Return AddOpt(englishName, toggleValue)
        End Function

        Public Function AddOptionDouble(englishName As String, ByRef numberValue As OptionDouble) As Integer
            Return AddOpt(englishName, numberValue)
        End Function

        ''' <summary>
        ''' The prompt argument is ignored here, as in the prompted AddOptionInteger overload;
        ''' RhinoCommon uses it when asking for the option's new value.
        ''' </summary>
        Public Function AddOptionDouble(englishName As String, ByRef numberValue As OptionDouble, prompt As String) As Integer
            Return AddOpt(englishName, numberValue)
        End Function

        Public Function AddOptionInteger(englishName As String, ByRef intValue As OptionInteger) As Integer
            Return AddOpt(englishName, intValue)
        End Function

        Public Function AddOptionInteger(englishName As String, ByRef intValue As OptionInteger, prompt As String) As Integer
            Return AddOpt(englishName, intValue)
        End Function

        Public Function [Option]() As CommandLineOption
            Return _option
        End Function

        Public Function Number() As Double
            Return _number
        End Function

        Public Function Point() As Point3d
            Return _point
        End Function

        Public Function StringResult() As String
            Return _string
        End Function

        Public Function Result() As GetResult
            Return _result
        End Function

        Public Function CommandResult() As Commands.Result
            Select Case _result
                Case GetResult.Cancel : Return Commands.Result.Cancel
                Case GetResult.Nothing : Return Commands.Result.Nothing
                Case Else : Return Commands.Result.Success
            End Select
        End Function

        ''' <summary>Reads one answer: Enter, an option (setting its value), a number; else hands the text to the caller's parse.</summary>
        Protected Function Answer(parse As Func(Of String, GetResult)) As GetResult
            _option = Nothing
            Dim text As String = Nothing
            If Not InputScript.TryNext(_prompt, text) Then
                _result = GetResult.Cancel
            ElseIf text.Length = 0 Then
                If _defaultNumber.HasValue Then
                    _number = _defaultNumber.Value
                    _result = GetResult.Number
                ElseIf _defaultString IsNot Nothing Then
                    _string = _defaultString
                    _result = GetResult.String
                Else
                    _result = If(_acceptNothing, GetResult.Nothing, GetResult.Cancel)
                End If
            ElseIf FindOption(text) Then
                _result = GetResult.Option
            ElseIf _acceptNumber AndAlso InputScript.ParseDouble(text, _number) Then
                _result = GetResult.Number
            Else
                _result = parse(text)
            End If
            Return _result
        End Function

        Private Function FindOption(text As String) As Boolean
            Dim name As String = text
            Dim value As String = Nothing
            Dim eq As Integer = text.IndexOf("="c)
            If eq >= 0 Then
                name = text.Substring(0, eq).Trim()
                value = text.Substring(eq + 1).Trim()
            End If
            Dim opt As CommandLineOption = Nothing
            Dim n As Integer
            If name.StartsWith("#") AndAlso Integer.TryParse(name.Substring(1), n) Then
                opt = _options.FirstOrDefault(Function(o) o.Index = n)
            ElseIf name.Length > 0 Then
                opt = _options.FirstOrDefault(Function(o) String.Equals(o.EnglishName, name, StringComparison.OrdinalIgnoreCase))
            End If
            If opt Is Nothing Then Return False
            If TypeOf opt.Value Is OptionToggle Then
                Dim t As OptionToggle = DirectCast(opt.Value, OptionToggle)
                Dim b As Boolean
                If value Is Nothing Then
                    t.CurrentValue = Not t.CurrentValue
                ElseIf InputScript.ParseBool(value, t.OffValue, t.OnValue, b) Then
                    t.CurrentValue = b
                End If
            ElseIf TypeOf opt.Value Is OptionDouble AndAlso value IsNot Nothing Then
                Dim d As Double
                If InputScript.ParseDouble(value, d) AndAlso DirectCast(opt.Value, OptionDouble).Accepts(d) Then DirectCast(opt.Value, OptionDouble).CurrentValue = d
            ElseIf TypeOf opt.Value Is OptionInteger AndAlso value IsNot Nothing Then
                Dim i As Integer
                If Integer.TryParse(value, i) AndAlso DirectCast(opt.Value, OptionInteger).Accepts(i) Then DirectCast(opt.Value, OptionInteger).CurrentValue = i
            End If
            _option = opt
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Partial Class GetOption
        Inherits GetBaseClass
        Public Function [Get]() As GetResult
            Return Answer(Function(t) GetResult.Cancel)
        End Function
    End Class

    Public Partial Class GetNumber
        Inherits GetBaseClass
        Public Sub New()
            AcceptNumber(True, True)
        End Sub

        Public Function [Get]() As GetResult
            Return Answer(Function(t) GetResult.Cancel)
        End Function
    End Class

    Public Partial Class GetInteger
        Inherits GetBaseClass

        Public Sub New()
            AcceptNumber(True, True)
        End Sub

        Public Function [Get]() As GetResult
            Dim r As GetResult = Answer(Function(t) GetResult.Cancel)
            If r = GetResult.Number AndAlso _number <> Math.Round(_number) Then _result = GetResult.Cancel
            Return _result
        End Function

        Public Shadows Function Number() As Integer
            Return CInt(_number)
        End Function
    End Class

    Public Partial Class GetString
        Inherits GetBaseClass
        Public Function [Get]() As GetResult
            Return Answer(Function(t)
                              _string = t
                              Return GetResult.String
                          End Function)
        End Function
    End Class

    Public Partial Class GetPoint
        Inherits GetBaseClass
        Public Function [Get]() As GetResult
            Return Answer(Function(t) If(InputScript.ParsePoint(t, _point), GetResult.Point, GetResult.Cancel))
        End Function
    End Class

    Public Partial Class GetObject
        Inherits GetBaseClass
        Private _objects As New List(Of ObjRef)

        Public Property GeometryFilter As ObjectType = ObjectType.AnyObject

        ''' <summary>
        ''' This does nothing: already selected objects are taken only when the answer says
        ''' "selected", whereas RhinoCommon with preselection enabled uses them without prompting.
        ''' </summary>
        Public Sub EnablePreSelect(enable As Boolean, ignoreUnacceptablePreselectedObjects As Boolean)
        End Sub

        Public Function [Get]() As GetResult
            Return GetMultiple(1, 1)
        End Function

        Public Function GetMultiple(minimumNumber As Integer, maximumNumber As Integer) As GetResult
            _objects.Clear()
            Return Answer(Function(t)
                              Dim refs As List(Of ObjRef) = InputScript.ParseObjects(t, GeometryFilter)
                              If maximumNumber > 0 AndAlso refs.Count > maximumNumber Then refs = refs.Take(maximumNumber).ToList()
                              ' Fewer objects than minimumNumber cancels the pick here;
                              ' RhinoCommon keeps asking for more.
                              If refs.Count = 0 OrElse refs.Count < minimumNumber Then Return GetResult.Cancel
                              _objects = refs
                              Return GetResult.Object
                          End Function)
        End Function

        Public Function [Object](index As Integer) As ObjRef
            Return _objects(index)
        End Function

        Public Function Objects() As ObjRef()
            Return _objects.ToArray()
        End Function
    End Class

End Namespace
