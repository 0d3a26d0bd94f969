' A Windows Forms user control for Rhino whose buttons mostly run Rhino command scripts fetched
' from StringTable by number. The constructor stores the panel in
' SingletonHolder455.Instance.UserControl, and disposal clears that reference, so shared code sees
' the panel only while it is alive. UpdateClippingPlanes reads the check boxes and the current
' document's clipping plane name. It uses them to set flags on the same shared instance and to
' size ClippingTrackBar around LastActive's bounding box, then stores the slider value and runs a
' script. The close handler resets the preview flag and then calls UpdateClippingPlanes, so the
' planes are refreshed each time the panel closes.
#Region "Imports"

Imports System.ComponentModel
Imports Rhino
Imports Rhino.Commands
#End Region

Partial Public Class BrariRexPanel
    Inherits UserControl

    ''' <summary>
    ''' Declared WithEvents so that handlers can bind to these controls' events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents FirstMenuItem3 As ToolStripMenuItem
    Friend WithEvents FirstButton As Button
    Friend WithEvents SecondMenuItem3 As ToolStripMenuItem
    Friend WithEvents ThirdMenuItem3 As ToolStripMenuItem
    Friend WithEvents SettingsTextBox As TextBox
    Friend WithEvents Worker As BackgroundWorker
    Friend WithEvents FirstCheckBox As CheckBox
    Friend WithEvents SecondCheckBox As CheckBox

#Region "Methods"

    ''' <summary>
    ''' Public constructor
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        ' InitializeComponent runs first, so the registered instance already has its controls when
        ' shared code reaches it through UserControl.
        SingletonHolder455.Instance.UserControl = Me
        ' Command.EndCommand is a static Rhino event, so OnCommandRan is called after every
        ' command in the session, not only commands started from this panel.
        AddHandler Command.EndCommand, AddressOf Me.OnCommandRan
        ' The method's name does not match its use here: it is attached to Disposed, and its only
        ' job is to drop the shared reference so nothing reaches a disposed control.
        AddHandler Me.Disposed, AddressOf Me.OnActiveViewChanged
    End Sub

    Private Sub OnActiveViewChanged(sender As Object, e As EventArgs)
        SingletonHolder455.Instance.UserControl = Nothing
    End Sub

    ''' <summary>Identifies the UI panel.</summary>
    Public Shared ReadOnly Property PanelId() As Guid
        Get
            ' GetType(...).GUID is fixed for a given type, so every call returns the same id for
            ' registering and finding the panel.
            Return GetType(BrariRexPanel).GUID
        End Get
    End Property

    Public Sub Initialized()
    End Sub

    ''' <summary>
    ''' Runs at the end of each Rhino command through the subscription made in the constructor.
    ''' </summary>
    Private Sub OnCommandRan(sender As Object, e As CommandEventArgs)
    End Sub

    Public Sub cmbEditCurve_Click(sender As Object, e As EventArgs)
        ' Echo True shows the script on the command line. gencom is called with the active
        ' document after RunScript returns.
        RhinoApp.RunScript(StringTable.GetString(82280), True)
        Surfacer_UI.SurfacerCommands.gencom(RhinoDoc.ActiveDoc)
    End Sub

    ''' <summary>
    ''' This and the similar handlers below each run a single StringTable entry as a Rhino script
    ''' with echo on. To change what a button does, change the table index it passes.
    ''' </summary>
    Private Sub OnPointCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(82254), True)
    End Sub

    Private Sub OnLineCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(82084), True)
    End Sub

    Private Sub OnArcCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(81931), True)
    End Sub

    Private Sub OnCircleCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(81996), True)
    End Sub

    Private Sub OnSplineCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(82013), True)
    End Sub

    Private Sub OnSettingsCommandClick(sender As Object, e As EventArgs)
        ' SettingsValue is passed twice, once as is and once through ScalarConverter.Convert, with
        ' a fixed 0 between them.
        SingletonHolder58.Apply(Me.SettingsHost, Me.SettingsValue, 0, ScalarConverter.Convert(Me.SettingsValue))
    End Sub

    Private Sub OnMeshCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89992), True)
    End Sub

    Private Sub OnSurfaceCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(90009), True)
    End Sub

    Private Sub OnSolidCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(90074), True)
    End Sub

    Private Sub OnTextCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89898), True)
    End Sub

    Private Sub OnDimensionCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89907), True)
    End Sub

    Private Sub OnLayerCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89869), True)
    End Sub

    Private Sub OnViewCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89962), True)
    End Sub

    Private Sub OnBlockCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89973), True)
    End Sub

    Private Sub OnExportCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(88999), True)
    End Sub

    Private Sub OnImportCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(88979), True)
    End Sub

    Private Sub OnPrintCommandClick(sender As Object, e As EventArgs)
        RhinoApp.RunScript(StringTable.GetString(89084), True)
    End Sub

    Public Sub UpdateClippingPlanes()
        Try
            ' A checked updimb turns ClippingPlaneEnabled off, and an unchecked one turns it on,
            ' so this flag is rewritten on every call.
            If updimb.Checked Then
                SingletonHolder455.Instance.ClippingPlaneEnabled = False
            Else
                SingletonHolder455.Instance.ClippingPlaneEnabled = True
            End If
            ' If both boxes are checked, the later line wins and PositiveClippingPlane ends up
            ' False. If neither is checked, the previous value is kept.
            If ReverseOnCheckBox.Checked Then SingletonHolder455.Instance.PositiveClippingPlane = True
            If ReverseOffCheckBox.Checked Then SingletonHolder455.Instance.PositiveClippingPlane = False
            ' The name tests are separate Ifs, not ElseIf. If no name matches, the slider keeps
            ' its old range, and if several tables returned the same name, the last matching
            ' branch would set the range.
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88878) Then
                ' The range is the last's extent on one axis, widened on each side by its Length
                ' times a table factor. GetBoundingBox(False) asks for a quick box rather than
                ' a tight one. CInt rounds to the nearest integer, for example Min.X -12.4
                ' with Length 5 and factor 2 gives CInt(-22.4) = -22. CInt throws on values
                ' outside Int32, and the Catch below handles that.
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.X - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.X + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
            End If
            ' The first three names size the slider on the X axis with factor 14, the next two on
            ' Y with factor 83, and the last three on Z.
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88883) Then
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.X - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.X + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88848) Then
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.X - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.X + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(14))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88905) Then
                ' Example: Min.Y 3.0, Length 2 and factor 1.5 give CInt(0.0) = 0 for Minimum.
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.Y - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(83))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.Y + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(83))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88707) Then
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.Y - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(83))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.Y + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(83))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88732) Then
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.Z - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(92))
                ' CInt rounds halves to the even integer, so a Max.Z of 10 plus 2 times 1.25 gives
                ' CInt(12.5) = 12, not 13.
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.Z + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(92))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88806) Then
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.Z - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(92))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.Z + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(92))
            End If
            If SingletonHolder455.Instance.CurrentDocumentSettings.ClippingPlaneName = StringTable.GetString(88822) Then
                ' Unlike the other branches, this one widens the low end by factor 49 and the high
                ' end by factor 92, so the range need not be symmetric about the box.
                ClippingTrackBar.Minimum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Min.Z - SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(49))
                ClippingTrackBar.Maximum = CInt(SingletonHolder455.Instance.LastActive.BLS.GetBoundingBox(False).Max.Z + SingletonHolder455.Instance.LastActive.Length * DataTables.GetDouble(92))
            End If
            ' The value is read only after both bounds are set, because the TrackBar clamps Value
            ' into its new range and that clamped value is what gets stored.
            SingletonHolder455.Instance.TrackBarClippingPlaneValue = ClippingTrackBar.Value
            ' Echo False runs this script without showing it on the command line. The script runs
            ' after TrackBarClippingPlaneValue is stored, so it sees the new value.
            RhinoApp.RunScript(StringTable.GetString(88768), False)
        Catch er As Exception
            ' Any failure, such as missing document settings or active last, is written to the
            ' command line instead of escaping the UI handler.
            RhinoApp.WriteLine(er.Message)
        End Try
    End Sub

    Private Sub OnCloseCommandClick(sender As Object, e As EventArgs)
        ' Clears the preview flag before updating the clipping planes, and re-enables the open
        ' button so it can be reopened.
        SingletonHolder455.Instance.IsPreviewing = False
        Me.OpenPanelButton.Enabled = True
        ' UpdateClippingPlanes catches and logs its own exceptions, so a failure there does not
        ' escape this click handler. The flag and button changes above are kept even when it
        ' fails.
        Me.UpdateClippingPlanes()
    End Sub

#End Region

End Class
