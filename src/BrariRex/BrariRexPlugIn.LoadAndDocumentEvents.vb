' This part of the plug-in class handles loading, licensing and the document events. OnLoad builds
' the holders, registers the panel and attaches handlers for idle, new, opening and closing
' documents, command end and undo. Those handlers keep Doc pointing at the document in use and
' move _activeState between Created, Opened and Closed. When a document closes, several flags are
' reset and the preview conduit is removed. CheckLicense caches the result of
' DetectbravoTorEdition, which fingerprints the hardware, activates and checks the key, and logs
' the outcome.
Option Explicit On

Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Display
Imports Rhino.Geometry
Imports Rhino.PlugIns
Imports Rhino.Render
Imports Rhino.UI
Imports SKM.V3
Imports SKM.V3.Models

Namespace BrariRex
<CommandStyle(Style.ScriptRunner)>
Partial Public Class BrariRexPlugIn
   Inherits PlugIn

   ''' <summary>
   ''' Stays 0 (Off) until the first document event, so OnIdle returns at once before any document
   ''' is opened or created.
   ''' </summary>
   Private _activeState As PanelMode
   ''' <summary>
   ''' Backing field for Instance, filled by the constructor, so it holds the most recently
   ''' constructed plug-in.
   ''' </summary>
   Private Shared _instance As BrariRexPlugIn
   Public m_UserControl As BrariRexPanel

   Friend Property IsSuspended As Boolean

#Region "Rhino Components"
   'Hide RIs of These Components
   Public Property ForefootActive As Foot
   Public Property ForefootPrototype As Foot

   Public Property LastActive As Last
   Public Property LastActiveBackup As Last
   Public Property LastBlank As Last
   Public Property LastPrototype As Last

   Public Property InsertActive As Insert
   Public Property InsertActiveBackup As Insert
   Public Property InsertBlank As Insert
   Public Property InsertPrototype As Insert

   Public Property BottomActive As Bottom
   Public Property SupportActiveBackup As Bottom
   Public Property SupportBlank As Bottom
   Public Property BottomPrototype As Bottom

#End Region

   Public Property CurrentDocumentSettings As DocumentSettings

#Region "Project Name"

   Friend Property IsPreviewing As Boolean
   Friend Property PendingStatus As String

#End Region

   Friend Property IsRefreshing As Boolean
   Friend Property IsLocked As Boolean

   Public Property TestPoint As Point3d
   Public Property IsInitialized As Boolean

   Friend Property IsLicenseValid As Boolean

   Public Property ImportingParameters As Boolean
   Public Property Doc As RhinoDoc
   Public Property PerspectiveView As RhinoView
   Public Property NewDimensionValue As String
   Public Property OldDimensionValue As String
   Public Property LastMaterial As RenderContent
   Public Property BottomMaterial As RenderContent
   Public Property InsertMaterial As RenderContent
   Public Property FootMaterial As RenderContent
   Public Property PositiveClippingPlane As Boolean
   Public Property ClippingPlaneEnabled As Boolean
   Public Property ClippingPlaneOnEdit As Boolean
   Public Property TrackBarClippingPlaneValue As Double
   Public Property FlattenedInsole As Curve
   Public Property LastCopyMeshUnrolledOutline As Curve
   Public Property LastCopyMeshUnrolledOutlineID As Guid
   Public Property FlattenedBallLine As Line
   Public Property FlattenedBallLineID As Guid
   Public Property BackLine As Line
   Public Property BackLineID As Guid
   Public Property FrontLine As Line
   Public Property FrontLineID As Guid
   Public Property FlattenedInsoleDupMirroredID As Guid
   Public Property FlattenedBallLineCurveDupMirroredID As Guid
   Public Property BackLineCurveDupMirroredID As Guid
   Public Property LastOutlineFlattenedDupMirroredID As Guid
   Public Property DOverallLastLengthID As Guid
   Public Property DOverallBallWidthID As Guid

   ''' <summary>
   ''' A failure to read the hardware fingerprint is logged and returns False without trying
   ''' activation. Otherwise the result is True only when CheckActivatedLicense gives back a license
   ''' object. The licensing log is written on every path past the fingerprint.
   ''' </summary>
   Public Function DetectbravoTorEdition() As Boolean
      Dim fingerPrint As String
      Try
         fingerPrint = PrivatebravoTorFunctionality.GetHardwareFingerPrint()
      Catch ex As Exception
         PrivatebravoTorFunctionality.ShowLogMessageBox(ex.ToString)
         PrivatebravoTorFunctionality.LogLicensingInformation()
         Return False
      End Try
      Dim licenseKeyText As String
      Dim token As String
      Dim respo As RawResponse
      Dim license As LicenseKey
      licenseKeyText = BrariRexValidation.licenseKey
      token = PrivatebravoTorFunctionality.Token
      ' The activation response is passed on to CheckActivatedLicense together with the stored
      ' license key text.
      respo = LicenseKeyActivation.ActivatebravoTorLicense(token, BrariRexValidation.ProductID, fingerPrint)
      license = LicenseKeyActivation.CheckActivatedLicense(licenseKeyText, respo)
      If ShowLogBox Then                         'To show logging data
         ShowLogMessageBox(WriteHalfLogInformation())
         LogLicensingInformation()
      Else
         LogLicensingInformation()
      End If
      ' Assigning to the function name sets the return value, so a Nothing license means False.
      DetectbravoTorEdition = license IsNot Nothing
   End Function

   ''' <summary>
   ''' The licence check of every command. A licence once activated holds for the session.
   ''' </summary>
   Public Function CheckLicense() As Boolean
      ' A new check runs only while the cached value is False. A failed check is therefore
      ' repeated on every call, while a success is never checked again.
      If Not IsLicenseValid Then IsLicenseValid = DetectbravoTorEdition()
      Return IsLicenseValid
   End Function

   ''' <summary>
   ''' What a command shows when the licence check fails.
   ''' </summary>
   Public Sub Preview()
      NotValidatedMessage()
   End Sub

   ''' <summary>
   ''' Used as the panel title when OnLoad registers BrariRexPanel.
   ''' </summary>
   Friend Const PanelName As String = "BrariRex"
   Public Property LicenceType As String
#Region "Deploy"

   Public Sub NotValidatedMessage()
      RhinoApp.WriteLine(NotValidatedLicenseText)
   End Sub

   ''' <summary>
   ''' Setting Instance here lets code elsewhere reach the plug-in through the shared property.
   ''' </summary>
   Public Sub New()
      Instance = Me
   End Sub

   Public Shared Property Instance As BrariRexPlugIn
      Get
         Return _instance
      End Get
      Private Set(value As BrariRexPlugIn)
         _instance = value
      End Set
   End Property
#End Region

#Region "Overrides"

   Public Overrides ReadOnly Property LoadTime As PlugInLoadTime
      Get
         ' Loading at startup attaches the document handlers before the first document is made or
         ' opened.
         Return PlugInLoadTime.AtStartup
      End Get
   End Property

   Protected Overrides Function OnLoad(ByRef errorMessage As String) As LoadReturnCode
      ' The holders (the parts, their backups, blanks and prototypes, the feet, the document
      ' settings) exist from the load on; the commands' resets keep them.
      PopulateClasses()
      ' EditSelectedDimensions runs on every selection in any document.
      AddHandler RhinoDoc.SelectObjects, AddressOf EditSelectedDimensions

      Panels.RegisterPanel(Me, GetType(BrariRexPanel), PanelName, My.Resources.POCAD)
      ' Assigning the return code does not leave the function, so the handlers below are still
      ' attached.
      OnLoad = LoadReturnCode.Success

      AddHandler RhinoApp.Idle, AddressOf OnIdle
      ' NewDocument goes to OnDocumentActivated, BeginOpenDocument to OnDocumentOpened and
      ' CloseDocument to OnDocumentChanged.
      AddHandler RhinoDoc.NewDocument, AddressOf OnDocumentActivated
      AddHandler RhinoDoc.BeginOpenDocument, AddressOf OnDocumentOpened
      AddHandler Command.EndCommand, AddressOf OnCommandEnded
      AddHandler Command.UndoRedo, AddressOf OnUndoRedo
      AddHandler RhinoDoc.CloseDocument, AddressOf OnDocumentChanged
   End Function
#End Region

   Private Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
      If _activeState = 0 Then
         Return
      End If
      ' The Closed and Opened cases take no action, and other states match no case.
      Select Case _activeState
         Case PanelMode.Closed
         Case PanelMode.Opened
      End Select
   End Sub

   Private Sub OnDocumentOpened(ByVal sender As Object, ByVal e As DocumentEventArgs)
      ' Set at the start of opening, so Doc already refers to the document being read.
      _activeState = PanelMode.Opened
      Doc = e.Document
   End Sub

   Private Sub OnDocumentChanged(ByVal sender As Object, ByVal e As DocumentEventArgs)
      PreferenceStore.SetFlag(SingletonHolder455.GetInstance(), False)
      SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), True)
      ' Any exception from the next line is swallowed so that the state change and the conduit
      ' removal below still run.
      Try
         SingletonHolder475.SetFlag(SingletonHolder474.GetValue(m_UserControl), False)
      Catch ex As Exception
      End Try
      _activeState = PanelMode.Closed
      ' The two flags are cleared only when this value is not Nothing.
      If SingletonHolder476.GetValue(SingletonHolder455.GetInstance()) IsNot Nothing Then
         ViewControls.SetFlag(SingletonHolder476.GetValue(SingletonHolder455.GetInstance()), False)
         ConduitControl.SetFlag(SingletonHolder476.GetValue(SingletonHolder455.GetInstance()), False)
      End If
      ' The preview conduit is taken out so it no longer draws once the document closes.
      ConduitRegistry.Remove(PreviewModule.PreviewConduit)
   End Sub

   ''' <summary>
   ''' A new document is the one the plug-in works on (the panel's buttons pass it), and the
   ''' document settings' layers are made in it.
   ''' </summary>
   Private Sub OnDocumentActivated(ByVal sender As Object, ByVal e As DocumentEventArgs)
      ' The conduit is removed first so a preview from the earlier document is not carried into
      ' the new one.
      ConduitRegistry.Remove(PreviewModule.PreviewConduit)
      _activeState = PanelMode.Created
      Doc = e.Document
      ' Relies on CurrentDocumentSettings having been set during OnLoad. Otherwise this call fails
      ' on Nothing.
      CurrentDocumentSettings.MakeLayers(Doc)
   End Sub

   Private Sub OnCommandEnded(ByVal sender As Object, ByVal e As CommandEventArgs)
   End Sub

   Private Sub OnUndoRedo(ByVal sender As Object, ByVal e As UndoRedoEventArgs)
      ' Only the end of an undo or redo passes this guard, and nothing further is done after it.
      If Not e.IsEndUndo Then
         Return
      End If
   End Sub

   ''' <summary>
   ''' Off = 0 is the value the OnIdle guard tests. This file assigns only Created, Opened and
   ''' Closed to _activeState.
   ''' </summary>
   Private Enum PanelMode As Integer
        Off = 0
        [On] = 1
        Auto = 2
        Manual = 3
        Custom = 4
        Created = 5
        Opened = 6
        Closed = 7
    End Enum

End Class
End Namespace
