' Registers a Rhino command that activates a licence. It builds a machine identifier and a terms
' string, and stops with Cancel if that string converts to False. Otherwise it asks for an API key
' and saves it to the plug-in settings before BrariRexPlugIn.Instance.CheckLicense runs. The
' resulting LicenceType decides whether a form-encoded POST carrying product, edition, key and
' machine name is sent. Every shown or posted text, including field names and the target address,
' comes from numbered StringTable lookups. Apart from the declined case, the command returns
' Success whether the licence is invalid, the post fails or an exception is caught.
Imports Rhino
Imports Rhino.Commands
Imports System.Net.Http
Imports System.Windows.Forms

Namespace BrariRex

    <System.Runtime.InteropServices.Guid("74516B50-5C59-480A-B25E-C3C726D0C778")> _
    <CommandStyle(Style.ScriptRunner)> _
    Public Class ActivatebravoTor
        Inherits Command
        ''' <summary>
        ''' Public constructor
        ''' </summary>
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            _instance = Me
        End Sub
        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As ActivatebravoTor
            Get
                Return _instance
            End Get
        End Property
        Private Shared _instance As ActivatebravoTor
        ''' <returns>The command name as it appears on the Rhino command line.</returns>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "ActivatebravoTor"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
            'script start
            Dim MachineName As String
            Dim AppFolder As String
            Dim TermsPath As String
            Dim Terms As String
            Dim API_Admin As String
            Dim Declined As Boolean
            Dim L_Valid As Boolean
            Dim Edition As String
            Dim Content As FormUrlEncodedContent
            Dim Response As HttpResponseMessage
            Dim Posted As Boolean

            ' MachineName comes from a chain of reader calls starting at LabelSource.GetSource(),
            ' and is reused later as the posted machine field.
            MachineName = LabelResolver.Resolve(LabelReader.Read(LabelNameReader.Read(LabelSource.GetSource())))
            AppFolder = CaptionReader.GetCaption(TextReader.GetText(NameReader.GetName(FormNameReader.GetOwner(Me))))
            ' The terms text is found by formatting AppFolder with a StringTable entry, then
            ' converted by CodeToNameConverter before the machine name and other pieces are
            ' prefixed to it.
            TermsPath = StringFormatter.Format(AppFolder, StringTable.GetString(20765))
            Terms = CodeToNameConverter.Convert(TermsPath)
            Terms = StringTable.GetString(21116) & MachineName & StringTable.GetString(21057) & EmptyStringProvider.GetValue() & EmptyStringProvider.GetValue() & Terms
            ' Declined is the negation of BooleanConverter's result on the combined string, so
            ' activation continues only when that string converts to True.
            Declined = Not BooleanConverter.ToBoolean(Terms)

            If Declined Then
                NotifyService.Notify(StringTable.GetString(20843))
                Return Result.Cancel
            End If

            API_Admin = InputBox("Enter IOM API Key", StringTable.GetString(32353))
            ' The key is saved under "API_Key" before CheckLicense runs, and LicenceType is
            ' compared only after that call.
            BrariRexPlugIn.Instance.Settings.SetString("API_Key", API_Admin)
            BrariRexPlugIn.Instance.CheckLicense()
            ' The licence counts as valid whenever LicenceType differs from one StringTable entry,
            ' so any other value takes the posting branch.
            L_Valid = BrariRexPlugIn.Instance.LicenceType <> StringTable.GetString(32447)

            If L_Valid Then
                RhinoApp.WriteLine(StringTable.GetString(32347) & BrariRexPlugIn.Instance.LicenceType & StringTable.GetString(31919))
                Try
                    Dim Product As String = StringTable.GetString(31974)
                    ' Edition is assigned only when LicenceType equals one of three StringTable
                    ' entries; otherwise it keeps its unassigned value.
                    If BrariRexPlugIn.Instance.LicenceType = StringTable.GetString(31764) Then
                        Edition = StringTable.GetString(31668)
                    ElseIf BrariRexPlugIn.Instance.LicenceType = StringTable.GetString(31727) Then
                        Edition = StringTable.GetString(31268)
                    ElseIf BrariRexPlugIn.Instance.LicenceType = StringTable.GetString(31284) Then
                        Edition = StringTable.GetString(31308)
                    End If

                    Using Client As New HttpClient()
                        Dim Values As New Dictionary(Of String, String) From {
                            {StringTable.GetString(31302), Product},
                            {StringTable.GetString(31313), Edition},
                            {StringTable.GetString(29829), API_Admin},
                            {StringTable.GetString(29937), StringTable.GetString(29894)},
                            {StringTable.GetString(3133), MachineName}
                        }

                        Content = New FormUrlEncodedContent(Values)
                        ' Reading .Result blocks the command until the POST completes. A transport
                        ' failure surfaces as an exception caught below, while an HTTP error
                        ' status reaches the Else branch instead.
                        Response = Client.PostAsync(StringTable.GetString(3081), Content).Result
                        Posted = Response.IsSuccessStatusCode

                        If Posted Then
                            RhinoApp.WriteLine(StringTable.GetString(3189))
                        Else
                            RhinoApp.WriteLine(StringTable.GetString(2903))
                        End If
                    End Using
                Catch ex As Exception
                    ' Any exception inside the Try, including one raised while building the
                    ' content, prints one message and still ends in Success.
                    RhinoApp.WriteLine(StringTable.GetString(1124))
                End Try
            Else
                RhinoApp.WriteLine(StringTable.GetString(959) & BrariRexPlugIn.Instance.LicenceType & StringTable.GetString(911))
            End If

            'script end
            Return Result.Success
        End Function

    End Class
End Namespace
