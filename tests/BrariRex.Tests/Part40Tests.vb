Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Part #40, feet: the measurement form, the edit-curve command, the foot import commands and the
' import form, and the foot's 2D and 3D steps they run.
<Collection("UI")>
Public Class Part40Tests

    Private Shared Function OpenedPanel() As BrariRexPanel
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Return BrariRexPlugIn.Instance.m_UserControl
    End Function

    ' Runs a test with a fresh foot, last and settings on the plug-in and the session's document,
    ' then puts the plug-in's model back.
    Private Shared Sub WithModel(test As Action(Of HostSession, Foot))
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim last As Last = p.LastActive, insert As Insert = p.InsertActive, foot As Foot = p.ForefootActive
        Dim settings As DocumentSettings = p.CurrentDocumentSettings, doc As RhinoDoc = p.Doc
        p.Doc = s.Doc
        p.CurrentDocumentSettings = New DocumentSettings()
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.ForefootActive = New Foot()
        Try
            BehindTheLicence.Run(Sub() test(s, p.ForefootActive))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
            p.LastActive = last : p.InsertActive = insert : p.ForefootActive = foot
            p.CurrentDocumentSettings = settings : p.Doc = doc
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
                      Assert.Equal(240.0, foot.WaistGirth)
                      Assert.Equal(98.0, foot.Width)
                      Assert.Equal(7.0, foot.ToeSpring)
                      Assert.Equal("26", panel.ValueBox24.Text)
                      Assert.Equal("240", panel.ValueBox19.Text)
                      Assert.Equal("98", panel.ValueBox17.Text)
                      Assert.Equal("7", panel.ValueBox23.Text)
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

    ' Text that is not a number stops the close at that box: the boxes written before it keep
    ' their values, the ones after it are not stored.
    <Fact>
    Public Sub MeasurementFormCloseStopsAtABoxThatIsNotANumber()
        WithModel(Sub(s, foot)
                      Using form As New FootMeasurementForm()
                          form.ValueBox9.Text = "30"
                          form.ValueBox4.Text = "wide"
                          form.ValueBox12.Text = "80"
                          Dim closed As Reflection.MethodInfo = GetType(FootMeasurementForm).GetMethod("FootMeasurementForm_FormClosed", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                          Dim e As Reflection.TargetInvocationException = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() closed.Invoke(form, {form, EventArgs.Empty}))
                          Assert.IsType(Of InvalidCastException)(e.InnerException)
                      End Using
                      Assert.Equal(30.0, foot.AnkleGirth)
                      Assert.Equal(0.0, foot.AverageMalleolusHeight)
                  End Sub)
    End Sub
End Class
