Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Grading (GradeFootwear, its form GradeFootwearForm, GradeLast), behind the licence
' check.
<Collection("UI")>
Public Class GradeTests
    Implements IDisposable

    ' The plug-in is shared by every test: what these tests change on it is put back after each.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LicenceType = Nothing
        p.ClippingPlaneEnabled = False
        p.ClippingPlaneOnEdit = False
        p.PositiveClippingPlane = False
        p.TrackBarClippingPlaneValue = 0
        p.IsSuspended = False
        p.CurrentDocumentSettings = New DocumentSettings()
        p.FlattenedInsole = Nothing
    End Sub

    Private Shared Function Prepared(Optional editing As Boolean = False) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = editing}
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.IsSuspended = True
        Return p
    End Function

    ' The command stores the document for the grading form, disables the panel and builds the form;
    ' the form's fonts take their sizes from the hidden table, which reads zero here, so building it
    ' stops at its first font. GradeLast runs the same command. A restricted licence is told and
    ' builds nothing.
    <Fact>
    Public Sub GradeFootwearAndGradeLastBuildTheGradingForm()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.Doc = Nothing
                    Assert.Equal(Result.Failure, s.Run("GradeFootwear", New String() {}))
                    Assert.IsType(Of ArgumentException)(s.LastException)
                    Assert.Contains("GradeFootwearForm.InitializeComponent", s.LastException.StackTrace)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.False(panel.Parent.Enabled)
                    Assert.False(p.IsSuspended)

                    p.Doc = Nothing
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("GradeLast", New String() {}))
                    Assert.Same(s.Doc, p.Doc)
                    Assert.False(p.IsSuspended)

                    p.Doc = Nothing
                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("GradeFootwear", New String() {}))))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Null(p.Doc)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The grading form without its designer, whose fonts no font accepts (above): each box and
    ' button, new.
    Private Shared Function DesignerlessForm() As GradeFootwearForm
        Dim form As GradeFootwearForm = CType(System.Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(GradeFootwearForm)), GradeFootwearForm)
        For Each f As Reflection.FieldInfo In GetType(GradeFootwearForm).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Where(Function(x) GetType(System.Windows.Forms.Control).IsAssignableFrom(x.FieldType))
            f.SetValue(form, Activator.CreateInstance(f.FieldType))
        Next
        Return form
    End Function

    ' With the insole option, row 4 is one of the rows graded: its insole and ball line are put
    ' in the document before the sheet's view is sized from hidden-table entries (zero here),
    ' which no size accepts.
    <Fact>
    Public Sub InsoleGradingGradesRowFour()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                p.Doc = s.Doc
                p.FlattenedInsole = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0))
                Dim form As GradeFootwearForm = DesignerlessForm()
                form.WidthBox.Text = "0" : form.HeightBox.Text = "0" : form.InsoleNameBox.Text = "4" : form.LengthBox.Text = "4"
                form.InsoleRadio.Checked = True
                Dim before As Integer = s.Doc.Objects.Count
                Assert.Throws(Of OverflowException)(Sub() form.GradeInsole(False, False))
                Assert.Equal(before + 2, s.Doc.Objects.Count)
            End Sub)
    End Sub

    ' Grading asks for the other maker's last, a mesh: a picked curve ends grading there, before
    ' the last is moved.
    <Fact>
    Public Sub GradingStopsWhereThePickedLastIsNotAMesh()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                p.Doc = s.Doc
                p.LastActive.CLb = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
                Dim form As GradeFootwearForm = DesignerlessForm()
                form.WidthBox.Text = "0" : form.HeightBox.Text = "0" : form.InsoleNameBox.Text = "0" : form.LengthBox.Text = "0"
                Rhino.Input.InputScript.Load({s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(0, 80, 0))).ToString()})
                GetType(GradeFootwearForm).GetMethod("GradeFootwear", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
                Assert.Null(form.ThirdPartyLast)
                Assert.Equal(New Point3d(250, 0, 0), p.LastActive.CLb.PointAtEnd)
            End Sub)
    End Sub

    ' Each size's sheet replaces the insole and ball line of the size before it, so two sizes
    ' leave one of each in the document (each stops at the view's size, as above).
    <Fact>
    Public Sub EachSizeReplacesTheInsoleCurveOfTheSizeBefore()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim form As GradeFootwearForm = DesignerlessForm()
                Dim box As BoundingBox, centre As Point3d, settings As Display.ViewCaptureSettings = Nothing
                For size As Integer = 1 To 2
                    Dim insole As Curve = New LineCurve(New Point3d(0, 0, 0), New Point3d(250 + size, 0, 0))
                    Dim ball As Curve = New LineCurve(New Point3d(150, -40, 0), New Point3d(150, 40, 0))
                    Assert.Throws(Of OverflowException)(Sub() form.OrientationAndSettings(box, centre, settings, insole, ball, Nothing, Nothing, Nothing, s.Doc, False, False))
                Next
                Assert.Equal(2, s.Doc.Objects.Count)
            End Sub)
    End Sub

End Class
