' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino: the application, the document, units and maths.
Namespace Rhino

    Public Partial Class RhinoApp
        Public Shared Event Idle As EventHandler

        Public Shared Sub WriteLine()
            Console.WriteLine()
        End Sub

        Public Shared Sub WriteLine(message As String)
            Console.WriteLine(message)
        End Sub

        Public Shared Sub WriteLine(format As String, ParamArray args As Object())
            Console.WriteLine(format, args)
        End Sub

        Public Shared Sub Write(message As String)
            Console.Write(message)
        End Sub

        ''' <summary>The main window of the host: the open forms' first, else none.</summary>
        Public Shared ReadOnly Property MainWindow As System.Windows.Forms.IWin32Window
            Get
                If System.Windows.Forms.Application.OpenForms.Count > 0 Then Return System.Windows.Forms.Application.OpenForms(0)
                Return Nothing
            End Get
        End Property

        ''' <summary>Runs a registered command by name; the words after the name answer its prompts.</summary>
        Public Shared Function RunScript(script As String, echo As Boolean) As Boolean
            If script Is Nothing Then Return False
            ' Only the first word is looked up as a command, every later word goes to its prompts,
            ' and echo is ignored. The host's RunScript can run several commands in one script and
            ' keeps quoted text with spaces together, which this whitespace split breaks apart.
            Dim words As String() = script.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            If words.Length = 0 Then Return False
            Dim name As String = words(0).TrimStart("_"c, "-"c, "!"c, "'"c)
            Dim cmd As Commands.Command = Commands.Command.FindByName(name)
            If cmd Is Nothing Then
                WriteLine("Unknown command: " & words(0))
                Return False
            End If
            Dim waiting As Integer = Input.InputScript.Count
            Input.InputScript.Push(words.Skip(1))
            Dim result As Commands.Result = cmd.Execute(RhinoDoc.ActiveDoc, Commands.RunMode.Scripted)
            Input.InputScript.DropFirst(Input.InputScript.Count - waiting)
            Return result = Commands.Result.Success
        End Function

        Public Shared Function RunScript(script As String, englishScriptName As String, echo As Boolean) As Boolean
            Return RunScript(script, echo)
        End Function

        ''' <summary>Raises Idle once, as the host does when it has nothing to do.</summary>
        Public Shared Sub RaiseIdle()
            RaiseEvent Idle(Nothing, EventArgs.Empty)
        End Sub
    End Class

    Public Class DocumentEventArgs
        Inherits EventArgs
        Public Sub New(doc As RhinoDoc)
            Document = doc
        End Sub
        Public ReadOnly Property Document As RhinoDoc
    End Class

    Public Partial Class RhinoDoc
        Public Shared Event NewDocument As EventHandler(Of DocumentEventArgs)
        Public Shared Event BeginOpenDocument As EventHandler(Of DocumentEventArgs)
        Public Shared Event CloseDocument As EventHandler(Of DocumentEventArgs)
        Public Shared Event SelectObjects As EventHandler(Of DocObjects.RhinoObjectSelectionEventArgs)

        Public Shared Property ActiveDoc As RhinoDoc

        Private Sub New()
            Objects = New DocObjects.Tables.ObjectTable(Me)
            Layers = New DocObjects.Tables.LayerTable(Me)
            Views = New DocObjects.Tables.ViewTable(Me)
            NamedViews = New DocObjects.Tables.NamedViewTable(Me)
            Strings = New DocObjects.Tables.StringTable()
            Linetypes = New DocObjects.Tables.LinetypeTable()
            DimStyles = New DocObjects.Tables.DimStyleTable()
        End Sub

        ''' <summary>Opens a new empty document with one default layer, makes it active and raises NewDocument.</summary>
        Public Shared Function Create(modelTemplateFileName As String) As RhinoDoc
            ' modelTemplateFileName is ignored, so the new document always starts with one black
            ' Default layer, whereas RhinoCommon builds the document from the named template.
            Dim doc As New RhinoDoc()
            doc.Layers.Add("Default", System.Drawing.Color.Black)
            ActiveDoc = doc
            RaiseEvent NewDocument(Nothing, New DocumentEventArgs(doc))
            Return doc
        End Function

        ''' <summary>Closes this document: raises CloseDocument and clears ActiveDoc.</summary>
        Public Sub Close()
            RaiseEvent CloseDocument(Nothing, New DocumentEventArgs(Me))
            If ActiveDoc Is Me Then ActiveDoc = Nothing
        End Sub

        Friend Sub OnSelectObjects(objs As DocObjects.RhinoObject(), selected As Boolean)
            If selected Then RaiseEvent SelectObjects(Me, New DocObjects.RhinoObjectSelectionEventArgs(Me, objs, selected))
        End Sub

        Public ReadOnly Property Objects As DocObjects.Tables.ObjectTable
        Public ReadOnly Property Layers As DocObjects.Tables.LayerTable
        Public ReadOnly Property Views As DocObjects.Tables.ViewTable
        Public ReadOnly Property NamedViews As DocObjects.Tables.NamedViewTable
        Public ReadOnly Property Strings As DocObjects.Tables.StringTable
        Public ReadOnly Property Linetypes As DocObjects.Tables.LinetypeTable
        Public ReadOnly Property DimStyles As DocObjects.Tables.DimStyleTable
        Public Property Name As String = ""
        Public Property Path As String = ""
        Public Property Modified As Boolean
        Public ReadOnly Property RenderSettings As New Render.RenderSettings()
        Public ReadOnly Property ModelAidSettings As New ApplicationSettings.ModelAidSettings()
        Public Property ModelUnitSystem As UnitSystem = UnitSystem.Millimeters
        Public Property ModelAbsoluteTolerance As Double = 0.01
        Public Property ModelAngleToleranceRadians As Double = Math.PI / 180.0
    End Class

    Public Enum UnitSystem
        None = 0
        Angstroms = 12
        Nanometers = 13
        Microns = 1
        Millimeters = 2
        Centimeters = 3
        Decimeters = 14
        Meters = 4
        Dekameters = 15
        Hectometers = 16
        Kilometers = 5
        Megameters = 17
        Gigameters = 18
        Microinches = 6
        Mils = 7
        Inches = 8
        Feet = 9
        Yards = 19
        Miles = 10
        PrinterPoints = 20
        PrinterPicas = 21
        NauticalMiles = 22
        AstronomicalUnits = 23
        LightYears = 24
        Parsecs = 25
        CustomUnits = 11
        Unset = 255
    End Enum

    Public Partial Class RhinoMath

        Public Shared Function UnitScale(from As UnitSystem, [to] As UnitSystem) As Double
            Return MetersPer(from) / MetersPer([to])
        End Function

        Private Shared Function MetersPer(u As UnitSystem) As Double
            Select Case u
                Case UnitSystem.Microns : Return 0.000001
                Case UnitSystem.Millimeters : Return 0.001
                Case UnitSystem.Centimeters : Return 0.01
                Case UnitSystem.Decimeters : Return 0.1
                Case UnitSystem.Kilometers : Return 1000.0
                Case UnitSystem.Inches : Return 0.0254
                Case UnitSystem.Feet : Return 0.3048
                Case UnitSystem.Yards : Return 0.9144
                Case UnitSystem.Miles : Return 1609.344
                ' Every unit not listed here, such as Mils, Nanometers or NauticalMiles, counts as
                ' one metre, so UnitScale(Mils, Millimeters) gives 1.0 / 0.001 = 1000, where
                ' RhinoCommon gives 0.0254.
                Case Else : Return 1.0
            End Select
        End Function
    End Class

End Namespace

Namespace Rhino.ApplicationSettings

    <Flags>
    Public Enum OsnapModes
        None = 0
        Near = 2
        Focus = 8
        Center = &H20
        Vertex = &H40
        Knot = &H80
        Quadrant = &H200
        Midpoint = &H800
        Intersection = &H2000
        [End] = &H20000
        Perpendicular = &H80000
        Tangent = &H200000
        Point = &H8000000
    End Enum

    ''' <summary>Modelling aids: snaps and ortho, one setting for the whole application.</summary>
    Public Partial Class ModelAidSettings
        Public Shared Property GridSnap As Boolean
        Public Shared Property Ortho As Boolean
        Public Shared Property OsnapModes As OsnapModes
    End Class

End Namespace

Namespace Rhino

    ''' <summary>Settings kept by key for the session (the stand-in does not write them to disk).</summary>
    Public Partial Class PersistentSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Private Function GetValue(Of T)(key As String, defaultValue As T) As T
            Dim v As Object = Nothing
            If _values.TryGetValue(key, v) AndAlso TypeOf v Is T Then Return DirectCast(v, T)
            Return defaultValue
        End Function

        Public Function GetBool(key As String, defaultValue As Boolean) As Boolean
            Return GetValue(key, defaultValue)
        End Function

        Public Sub SetBool(key As String, value As Boolean)
            _values(key) = value
        End Sub

    End Class

End Namespace
