Imports System.Reflection
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Geometry

' The flatten form: OK gives the active last its flattening depth and wall styles, the bottom's
' button gives the active bottom its depth and lateral wall, and each records in the plug-in's
' settings that its values were applied.
<Collection("UI")>
Public Class FlattenFormTests
    Private Shared Sub Click(form As FlattenForm, handler As String)
        Try
            GetType(FlattenForm).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {form, EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ' OK gives the last the typed depth and the wall styles checked (first those checked as the form
    ' opens, then others) and records that it was applied; a depth that is no number gets a message
    ' and stops it before anything is set or recorded.
    <Fact>
    Public Sub OkGivesTheLastItsDepthAndTheCheckedWallStyles()
        BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.Settings.SetBool("FlattenWindowPos", False)
        Using form As New FlattenForm()
            form.TextBox1.Text = "deep"
            Assert.Single(ShownWindows.MessageBoxes(ShownWindows.Closing(Sub() Click(form, "Button_OK_Click"))))
            Assert.Null(p.LastActive.MedialWall)
            Assert.Equal(0.0, p.LastActive.FlattenDepth)
            Assert.False(p.Settings.GetBool("FlattenWindowPos", False))
            form.TextBox1.Text = "4.5"
            Click(form, "Button_OK_Click")
            Assert.Equal("TopHat", p.LastActive.MedialWall)
            Assert.Equal("Varus", p.LastActive.LateralWall)
            form.RadioButton7.Checked = True
            form.RadioButton2.Checked = True
            Click(form, "Button_OK_Click")
        End Using
        Assert.Equal(4.5, p.LastActive.FlattenDepth)
        Assert.Equal("Valgus", p.LastActive.MedialWall)
        Assert.Equal("HCF6", p.LastActive.LateralWall)
        Assert.True(p.Settings.GetBool("FlattenWindowPos", False))
    End Sub

    ' The bottom's button gives the bottom the typed depth and the checked lateral wall style; an
    ' invalid bottom (no body) keeps them but gets a message and nothing is recorded, a valid one
    ' records that it was applied.
    <Fact>
    Public Sub TheBottomsButtonSetsItsLateralWallAndSavesOnlyForAValidBottom()
        BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.BottomActive = New Bottom()
        p.Settings.SetBool("FlattenBottomPos", False)
        Dim shown As List(Of ShownWindows.Shown)
        Using form As New FlattenForm()
            form.TextBox2.Text = "3"
            form.RadioButton11.Checked = True
            shown = ShownWindows.Closing(Sub() Click(form, "Button_Cancel_Click"))
            ' A bottom without a body is not valid: the values stay, the setting is not saved.
            Assert.Equal(1, ShownWindows.MessageBoxes(shown).Count)
            Assert.Equal(3.0, p.BottomActive.FlattenDepth)
            Assert.Equal("DomeBottom", p.BottomActive.LateralWall)
            Assert.False(p.Settings.GetBool("FlattenBottomPos", False))
            p.BottomActive.BodyMain = Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 0), New Point3d(10, 10, 10)))
            form.RadioButton10.Checked = True
            shown = ShownWindows.Closing(Sub() Click(form, "Button_Cancel_Click"))
        End Using
        Assert.Empty(ShownWindows.MessageBoxes(shown))
        Assert.Equal("HCF6Bottom", p.BottomActive.LateralWall)
        Assert.True(p.Settings.GetBool("FlattenBottomPos", False))
    End Sub
End Class
