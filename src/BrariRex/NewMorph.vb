' Registers a Rhino command that prepares and opens the morph form for the plug-in's current data.
' It checks the licence, initializes the plug-in only if IsInitialized is False, and may stop with
' a message when a Last already exists under one licence type. It then refuses to start while a
' morph edit is in progress. Next it refreshes Last, Insert and Bottom from the document and
' writes fixed defaults into the document settings. Finally it copies settings values into the
' form before showing it.
Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("74516B50-5C59-480A-B25E-C3C726D0C777")> _
    <CommandStyle(Style.ScriptRunner)> _
    Public Class NewMorph
        Inherits Command

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>The only instance of this command.</summary>
        Public Shared ReadOnly Property Instance() As NewMorph
            Get
                Return _instance
            End Get
        End Property
        Private Shared _instance As NewMorph

        ''' <returns>The command name as it appears on the Rhino command line.</returns>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "NewMorph"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
            If Not BrariRexPlugIn.Instance.IsLicensed Then
                BrariRexPlugIn.Instance.ShowLicenceWarning()
                Return Result.Failure
            End If
            'script start

            If Not BrariRexPlugIn.Instance.IsInitialized Then BrariRexPlugIn.Instance.Initialize(doc, True, True, False)

            ' And does not short-circuit, so LicenceType is compared even when Last is Nothing.
            If Not IsNothing(BrariRexPlugIn.Instance.Last) And BrariRexPlugIn.Instance.LicenceType = StringTable.GetString(21082) Then
                MsgBox("The Version of BrariRex_LL.dll is: 1.0.0.18, but you don have the updated files for it." & vbNewLine & vbNewLine & _
                       "Please contact the software provider  support@vendor.example for the update.", MsgBoxStyle.OkOnly, StringTable.GetString(26278))
                ' No result is assigned, so Exit Function returns the Result enum's default value.
                Exit Function
            End If

            BrariRexPlugIn.Instance.SetBusy(False)
            BrariRexPlugIn.Instance.m_UserControl.MainPanel.Visible = True
            Dim MorphOpen As Boolean = BrariRexPlugIn.Instance.DocSettings.CurrentlyEditing
            If MorphOpen Then
                ' Stops while DocSettings.CurrentlyEditing is True, after the busy flag and panel
                ' have already been set above.
                MsgBox(StringTable.GetString(26290), MsgBoxStyle.OkOnly, StringTable.GetString(26278))
                Return Rhino.Commands.Result.Failure
            End If

            Dim Last_Crv_copy As Last
            Dim Insert_Crv As Insert
            Dim Bottom_Crv As Bottom
            Dim Settings As DocumentSettings
            Dim MorphForm As MorphForm

            ' UpdateFromDocument runs before Last, Insert and Bottom are read, so they are taken
            ' after the refresh from this document.
            BrariRexPlugIn.Instance.UpdateFromDocument(doc)
            Last_Crv_copy = BrariRexPlugIn.Instance.Last
            Insert_Crv = BrariRexPlugIn.Instance.Insert

            Bottom_Crv = BrariRexPlugIn.Instance.Bottom
            Settings = BrariRexPlugIn.Instance.DocSettings
            MorphForm = New MorphForm
            ' Parameter1 through Parameter18 get fixed defaults on every run, overwriting earlier
            ' values; some come from IntTable lookups rather than literals.
            Settings.Parameter1 = 5

            Settings.Parameter2 = 5
            Settings.Parameter3 = IntTable.GetDouble(1)

            Settings.Parameter4 = 4
            Settings.Parameter5 = 3

            Settings.Parameter6 = 3
            Settings.Parameter7 = IntTable.GetInt(9)

            Settings.Parameter8 = 4
            Settings.Parameter9 = 5

            Settings.Parameter10 = 15
            Settings.Parameter11 = 15

            Settings.Parameter12 = IntTable.GetInt(9)
            Settings.Parameter13 = 6

            Settings.Parameter14 = IntTable.GetInt(14)
            Settings.Parameter15 = IntTable.GetInt(13)

            Settings.Parameter16 = IntTable.GetInt(9)
            Settings.Parameter17 = 10

            Settings.Parameter18 = True
            ' The text boxes are filled from Value1 through Value17, not from the Parameter
            ' properties just set, each converted with CStr.
            MorphForm.TextBox1.Text = CStr(Settings.Value1)

            MorphForm.TextBox2.Text = CStr(Settings.Value2)
            MorphForm.TextBox3.Text = CStr(Settings.Value3)

            MorphForm.TextBox4.Text = CStr(Settings.Value4)
            MorphForm.TextBox5.Text = CStr(Settings.Value5)

            MorphForm.TextBox6.Text = CStr(Settings.Value6)
            MorphForm.TextBox7.Text = CStr(Settings.Value7)

            MorphForm.TextBox8.Text = CStr(Settings.Value8)
            MorphForm.TextBox9.Text = CStr(Settings.Value9)

            MorphForm.TextBox10.Text = CStr(Settings.Value10)
            MorphForm.TextBox11.Text = CStr(Settings.Value11)

            MorphForm.TextBox12.Text = CStr(Settings.Value12)
            MorphForm.TextBox13.Text = CStr(Settings.Value13)

            MorphForm.TextBox14.Text = CStr(Settings.Value14)
            MorphForm.TextBox15.Text = CStr(Settings.Value15)

            MorphForm.TextBox16.Text = CStr(Settings.Value16)
            MorphForm.TextBox17.Text = CStr(Settings.Value17)

            ' CheckBox1 is enabled or disabled from Value18, not checked.
            MorphForm.CheckBox1.Enabled = Settings.Value18
            ' Show with the main window as owner is modeless, so RunCommand returns Success while
            ' the form stays open.
            MorphForm.Show(RhinoApp.MainWindow())

            'script end
            Return Result.Success
        End Function

    End Class
End Namespace
