Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Feet: the measurement form, the edit-curve command, the foot import commands and the
' import form, and the foot's 2D and 3D steps they run.
<Collection("UI")>
Public Class FeetTests

    Private Shared Function OpenedPanel() As BrariRexPanel
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Return BrariRexPlugIn.Instance.m_UserControl
    End Function

    ' Runs a test with a fresh foot and last on the plug-in and the session's document,
    ' then puts the plug-in's model back.
    Private Shared Sub WithModel(test As Action(Of HostSession, Foot))
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim last As Last = p.LastActive, insert As Insert = p.InsertActive, foot As Foot = p.ForefootActive, bottom As Bottom = p.BottomActive
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.BottomActive = New Bottom()
        p.ForefootActive = New Foot()
        Try
            BehindTheLicence.Run(Sub() test(s, p.ForefootActive))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
            p.LastActive = last : p.InsertActive = insert : p.ForefootActive = foot : p.BottomActive = bottom
        End Try
    End Sub

    ' Save stores the boxes it reads on the active foot and shows the foot's measures on the
    ' panel, rounded to the hidden table's digit count (zero here); an empty box leaves its measure
    ' as it was.
    <Fact>
    Public Sub MeasurementFormSaveStoresTheTypedMeasuresAndShowsThemOnThePanel()
        WithModel(Sub(s, foot)
                      foot.ToeSpring = 7
                      Dim panel As BrariRexPanel = OpenedPanel()
                      Using form As New FootMeasurementForm()
                          form.ValueBox9.Text = "25.5"
                          form.ValueBox18.Text = "240"
                          form.ValueBox20.Text = "98"
                          form.Show()
                          form.SaveButton.PerformClick()
                      End Using
                      Assert.Equal(25.5, foot.AnkleGirth)
                      Assert.Equal(240.0, foot.HeelWidth)
                      Assert.Equal(98.0, foot.Width)
                      Assert.Equal(7.0, foot.ToeSpring)
                      Assert.Equal("26", panel.ValueBox23.Text)
                      Assert.Equal("240", panel.ValueBox18.Text)
                      Assert.Equal("98", panel.ValueBox16.Text)
                      Assert.Equal("7", panel.ValueBox22.Text)
                  End Sub)
    End Sub

    ' Save skips a box whose text is not a number; the boxes after it are stored and the panel
    ' shows them.
    <Fact>
    Public Sub MeasurementFormSaveSkipsABoxThatIsNotANumber()
        WithModel(Sub(s, foot)
                      Dim panel As BrariRexPanel = OpenedPanel()
                      Using form As New FootMeasurementForm()
                          form.ValueBox9.Text = "wide"
                          form.ValueBox18.Text = "240"
                          form.Show()
                          form.SaveButton.PerformClick()
                      End Using
                      Assert.Equal(240.0, foot.HeelWidth)
                      Assert.Equal("240", panel.ValueBox18.Text)
                  End Sub)
    End Sub

    ' On close every box is stored; for a left foot the two inversions are the foot's twist
    ' angles negated, whatever was typed.
    <Fact>
    Public Sub MeasurementFormCloseTakesALeftFootsInversionsFromItsTwistAngles()
        WithModel(Sub(s, foot)
                      foot.IsLeft = True
                      foot.RearFootTwistAngle = 4
                      foot.ForeFootTwistAngle = -3
                      Using form As New FootMeasurementForm()
                          form.ValueBox13.Text = "250"
                          form.ValueBox14.Text = "1"
                          form.ValueBox15.Text = "2"
                          form.Show()
                          form.Close()
                      End Using
                      Assert.Equal(250.0, foot.InstepGirth)
                      Assert.Equal(3.0, foot.ForeFootInversion)
                      Assert.Equal(-4.0, foot.RearFootInversion)
                  End Sub)
    End Sub

    ' On close a box whose text is not a number is skipped like an empty one: its measure stays
    ' as it was and the boxes after it are still stored.
    <Fact>
    Public Sub MeasurementFormCloseSkipsABoxThatIsNotANumber()
        WithModel(Sub(s, foot)
                      foot.BallWidthPerp = 5
                      Using form As New FootMeasurementForm()
                          form.ValueBox9.Text = "30"
                          form.ValueBox4.Text = "wide"
                          form.ValueBox12.Text = "80"
                          Dim closed As Reflection.MethodInfo = GetType(FootMeasurementForm).GetMethod("FootMeasurementForm_FormClosed", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                          closed.Invoke(form, {form, EventArgs.Empty})
                      End Using
                      Assert.Equal(30.0, foot.AnkleGirth)
                      Assert.Equal(5.0, foot.BallWidthPerp)
                      Assert.Equal(80.0, foot.AverageMalleolusHeight)
                  End Sub)
    End Sub

    ' EditCurve behind its licence check: the command attaches the document, backs the last up (a
    ' new copy where there was none) and replaces the list of edited names with a fresh one for the
    ' pick; nothing picked ends it there. (With a pick, its loops step by a hidden-table entry, zero
    ' here, and never end: no test runs them.)
    <Fact>
    Public Sub EditCurveWithNothingPickedBacksThePartsUpAndStartsAnEmptyNameList()
        WithModel(Sub(s, foot)
                      Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                      p.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String) From {"CLb"}
                      p.LastActiveBackup = Nothing
                      Dim initialized As Boolean = p.IsInitialized, licenceType As String = p.LicenceType
                      p.IsInitialized = True : p.LicenceType = "Full"
                      OpenedPanel()
                      Try
                          Assert.Equal(Result.Success, s.Run("EditCurve", New String() {}))
                      Finally
                          p.IsInitialized = initialized : p.LicenceType = licenceType
                      End Try
                      Assert.Null(s.LastException)
                      Assert.Empty(p.CurrentDocumentSettings.ObjectsBeingEdited)
                      Assert.NotNull(p.LastActiveBackup)
                      Assert.NotSame(p.LastActive, p.LastActiveBackup)
                      Assert.Same(s.Doc, p.Doc)
                  End Sub)
    End Sub

    ' Runs an action while a timer closes every new window but the import form, and gives how many
    ' it closed (the program's message boxes).
    Private Shared Function ClosingMessages(action As Action) As Integer
        Dim before As List(Of System.Windows.Forms.Form) = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
        Dim closed As Integer = 0
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Except(before).Where(Function(x) Not TypeOf x Is ImportFootForm).ToList()
                                   closed += 1
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return closed
    End Function

    ' OpenImportFootForm behind its licence check: a unit system other than the hidden table's
    ' only warns; the document is attached and a model without a foot takes the prototype foot.
    ' The import form is made last, and its button fonts are sized by hidden-table entries (zero
    ' here), which no font accepts: making it throws.
    <Fact>
    Public Sub OpenImportFootFormWarnsOfTheUnitsAndTakesThePrototypeFootBeforeTheForm()
        WithModel(Sub(s, foot)
                      Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                      Dim prototype As Foot = p.ForefootPrototype
                      p.ForefootPrototype = New Foot()
                      OpenedPanel()
                      Try
                          Dim r As Result
                          Assert.Equal(1, ClosingMessages(Sub() r = s.Run("OpenImportFootForm", New String() {})))
                          Assert.Equal(Result.Failure, r)
                          Assert.IsType(Of ArgumentException)(s.LastException)
                          Assert.Contains("ImportFootForm", s.LastException.StackTrace)
                          Assert.Same(s.Doc, p.Doc)
                          Assert.Same(p.ForefootPrototype, p.ForefootActive)
                      Finally
                          p.ForefootPrototype = prototype
                      End Try
                  End Sub)
    End Sub

    ' The import form without its designer, whose button fonts no font accepts (above): each box and
    ' button its handlers read, new; a handler runs as its button's click runs it.
    Private Shared Function DesignerlessImportForm() As ImportFootForm
        Dim form As ImportFootForm = CType(System.Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(ImportFootForm)), ImportFootForm)
        For Each f As Reflection.FieldInfo In GetType(ImportFootForm).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Where(Function(x) GetType(System.Windows.Forms.Control).IsAssignableFrom(x.FieldType) AndAlso Not x.FieldType.IsAbstract)
            f.SetValue(form, Activator.CreateInstance(f.FieldType))
        Next
        Return form
    End Function

    Private Shared Sub Click(form As ImportFootForm, handler As String)
        Try
            GetType(ImportFootForm).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ' The import form's two import buttons. OK refuses a path that sorts after the hidden table's
    ' (empty) text with its message, before it stores anything. The scan button stores the path
    ' and its options, clears the document and runs the host's import of the file; the scan is
    ' then taken as the newest object, which a missing file leaves none of: the lookup throws
    ' before the foot is marked loaded.
    <Fact>
    Public Sub ImportFootFormOkRefusesThePathAndTheScanButtonStoresItsOptionsBeforeTheImport()
        WithModel(Sub(s, foot)
                      Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                      Dim settings As DocumentSettings = p.CurrentDocumentSettings
                      Dim form As ImportFootForm = DesignerlessImportForm()
                      Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "no-such-foot.stl")
                      form.OffsetTextBox.Text = file
                      Assert.Equal(1, ClosingMessages(Sub() Click(form, "OkButton_Click")))
                      Assert.Null(settings.FootFilePath)

                      s.Doc.Objects.AddPoint(New Point3d(1, 2, 3))
                      p.Settings.ViewNames = New String() {"Top"}
                      form.ArchCheckBox.Checked = True
                      form.HeightCheckBox.Checked = True
                      form.HeightTextBox.Text = "42"
                      Try
                          Assert.Equal(0, ClosingMessages(Sub() Assert.Throws(Of NullReferenceException)(Sub() Click(form, "WidthButton_Click"))))
                      Finally
                          p.Settings.ViewNames = Nothing
                          s.Doc.Views.Find("Top", False).Maximized = False
                      End Try
                      Assert.Equal(file, settings.FootFilePath)
                      Assert.True(settings.UseArch)
                      Assert.False(settings.UseSole)
                      Assert.True(settings.UseCustomHeight)
                      Assert.Equal(42.0, settings.CustomHeight)
                      Assert.Equal(0, s.Doc.Objects.Count)
                      Assert.False(settings.IsFootLoaded)
                  End Sub)
    End Sub

    ' The scan button with letters in its used length box: the import form says so and stores
    ' nothing, where the conversion threw before.
    <Fact>
    Public Sub ImportFootFormScanButtonRefusesLettersInTheLengthBox()
        WithModel(Sub(s, foot)
                      Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
                      Dim form As ImportFootForm = DesignerlessImportForm()
                      Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "lettered-foot.stl")
                      form.OffsetTextBox.Text = file
                      form.LengthCheckBox.Checked = True
                      form.LengthTextBox.Text = "abc"
                      Assert.Equal(1, ClosingMessages(Sub() Click(form, "WidthButton_Click")))
                      Assert.NotEqual(file, settings.FootFilePath)
                  End Sub)
    End Sub

    ' ImportFoot behind its licence check: a unit system other than the hidden table's only warns;
    ' the plug-in is attached to the document, a model without a foot takes the prototype foot and
    ' the file dialog opens. A dialog closed with no answer (the hidden table's result, zero) ends
    ' the command there, before the inside-foot last is switched on.
    <Fact>
    Public Sub ImportFootWarnsOfTheUnitsAndEndsWhenTheFileDialogGivesNoAnswer()
        WithModel(Sub(s, foot)
                      Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                      Dim prototype As Foot = p.ForefootPrototype
                      p.ForefootPrototype = New Foot()
                      OpenedPanel()
                      Try
                          Dim r As Result
                          Assert.Equal(2, ClosingMessages(Sub() r = s.Run("ImportFoot", New String() {})))
                          Assert.Equal(Result.Success, r)
                          Assert.Null(s.LastException)
                          Assert.Same(s.Doc, p.Doc)
                          Assert.Same(p.ForefootPrototype, p.ForefootActive)
                          Assert.False(p.CurrentDocumentSettings.InsideFootLast)
                      Finally
                          p.ForefootPrototype = prototype
                      End Try
                  End Sub)
    End Sub
    ' ImportParameters behind its licence check: under a licence type other than the hidden
    ' table's it leaves at once and touches nothing; under the table's it stops at the document
    ' tests, which find no design while the tables read zero, with its message and before the
    ' import mode is switched on.
    <Fact>
    Public Sub ImportParametersLeavesForAnotherLicenceTypeAndStopsWhenTheDocumentHoldsNoDesign()
        WithModel(Sub(s, foot)
                      Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                      Dim licenceType As String = p.LicenceType
                      OpenedPanel()
                      Try
                          p.LicenceType = "Trial"
                          p.IsSuspended = True
                          Dim r As Result
                          Assert.Equal(0, ClosingMessages(Sub() r = s.Run("ImportParameters", New String() {})))
                          Assert.Equal(Result.Success, r)
                          Assert.True(p.IsSuspended)
                          p.LicenceType = Nothing
                          Assert.Equal(1, ClosingMessages(Sub() r = s.Run("ImportParameters", New String() {})))
                          ' The refusal returns the hidden table's result (zero: Success).
                          Assert.Equal(Result.Success, r)
                          Assert.Null(s.LastException)
                          Assert.False(p.IsSuspended)
                          Assert.False(p.ImportingParameters)
                      Finally
                          p.LicenceType = licenceType
                          p.IsSuspended = False
                      End Try
                  End Sub)
    End Sub
End Class

' The foot's own steps that need no document: the 3D foot's orientation and the plan and side
' versions of its landmarks.
Public Class FootStepsTests
    ' Orient3DFoot re-expresses the mesh and every reference point in a frame at the heel whose
    ' X axis runs to the toe: the heel becomes the origin and the toe lies on +X.
    <Fact>
    Public Sub Orient3DFootPutsTheHeelAtTheOriginAndTheToeOnX()
        Dim foot As New Foot()
        Dim mesh As New Mesh()
        mesh.Vertices.Add(1, 1, 0)
        mesh.Vertices.Add(1, 11, 0)
        mesh.Vertices.Add(3, 6, 0)
        mesh.Faces.AddFace(0, 1, 2)
        foot.PodologyMesh = mesh
        foot.HeelPoint = New Point3d(1, 1, 0)
        foot.ToePoint = New Point3d(1, 11, 0)
        foot.MF1Point = New Point3d(3, 6, 2)
        Assert.False(foot.Orient3DFoot())
        Assert.True(foot.HeelPoint.DistanceTo(Point3d.Origin) < 0.000001)
        Assert.True(foot.ToePoint.DistanceTo(New Point3d(10, 0, 0)) < 0.000001)
        Assert.Equal(2.0, foot.MF1Point.Z, 6)
        Assert.Equal(5.0, foot.MF1Point.X, 6)
        Assert.Equal(2.0, Math.Abs(foot.MF1Point.Y), 6)
        Assert.True(New Point3d(foot.PodologyMesh.Vertices(1)).DistanceTo(New Point3d(10, 0, 0)) < 0.00001)
    End Sub

    ' The plan versions keep X and Y and drop Z; the side version of landmark 3 keeps Y and Z.
    <Fact>
    Public Sub CalculateXYVersionsOfLandmarksDropsTheThirdCoordinate()
        Dim foot As New Foot()
        foot.MPJ1s = New Point3d(1, 2, 3)
        foot.MaleolusMedial = New Point3d(4, 5, 6)
        foot.ToeAnterior = New Point3d(7, 8, 9)
        foot.HeelPosterior = New Point3d(10, 11, 12)
        foot.CalculateXYVersionsOfLandmarks()
        Assert.Equal(New Point3d(1, 2, 0), foot.MPJ1Sxy)
        Assert.Equal(New Point3d(0, 5, 6), foot.MaleolusMedialZY)
        Assert.Equal(New Point3d(7, 8, 0), foot.ToeAnteriorxy)
        Assert.Equal(New Point3d(10, 11, 0), foot.HeelPosteriorxy)
    End Sub
End Class
