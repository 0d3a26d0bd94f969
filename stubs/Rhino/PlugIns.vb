' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.PlugIns: the plug-in base class.
Namespace Rhino.PlugIns

    Public Enum LoadReturnCode
        ErrorNoDialog = 0
        Success = 1
        ErrorShowDialog = 2
    End Enum

    Public Enum PlugInLoadTime
        Disabled = 0
        AtStartup = 1
        WhenNeeded = 2
        WhenNeededIgnoreDockingBars = 6
        WhenNeededOrOptionsDialog = 10
        WhenNeededOrTabbedDockBar = 18
    End Enum

    Public Partial Class PlugIn
        Public ReadOnly Property Id As Guid
            Get
                ' The id here is the plug-in class's Type.GUID, whereas RhinoCommon takes a
                ' plug-in's id from its assembly's Guid attribute.
                Return Me.GetType().GUID
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Me.GetType().Assembly.GetName().Name
            End Get
        End Property

        Public ReadOnly Property Settings As New PersistentSettings()

        Public Overridable ReadOnly Property LoadTime As PlugInLoadTime
            Get
                Return PlugInLoadTime.WhenNeeded
            End Get
        End Property

        Protected Overridable Function OnLoad(ByRef errorMessage As String) As LoadReturnCode
            Return LoadReturnCode.Success
        End Function

        Protected Overridable Function ShouldCallWriteDocument(options As FileIO.FileWriteOptions) As Boolean
            Return False
        End Function

        Protected Overridable Sub WriteDocument(doc As RhinoDoc, archive As FileIO.BinaryArchiveWriter, options As FileIO.FileWriteOptions)
        End Sub

        Protected Overridable Sub ReadDocument(doc As RhinoDoc, archive As FileIO.BinaryArchiveReader, options As FileIO.FileReadOptions)
        End Sub

        ''' <summary>The host's load call: runs OnLoad and prints its error message, if any.</summary>
        Public Function LoadPlugIn() As LoadReturnCode
            Dim errorMessage As String = ""
            Dim code As LoadReturnCode = OnLoad(errorMessage)
            ' The message is printed to the console whatever code OnLoad returns, where
            ' RhinoCommon shows it in a dialog for ErrorShowDialog.
            If Not String.IsNullOrEmpty(errorMessage) Then RhinoApp.WriteLine(errorMessage)
            Return code
        End Function

        ''' <summary>The host's save call: WriteDocument when ShouldCallWriteDocument agrees. Returns whether it was called.</summary>
        Public Function SaveDocumentData(doc As RhinoDoc, archive As FileIO.BinaryArchiveWriter, options As FileIO.FileWriteOptions) As Boolean
            If Not ShouldCallWriteDocument(options) Then Return False
            WriteDocument(doc, archive, options)
            Return True
        End Function

        ''' <summary>The host's open call: ReadDocument with the plug-in's data.</summary>
        Public Sub LoadDocumentData(doc As RhinoDoc, archive As FileIO.BinaryArchiveReader, options As FileIO.FileReadOptions)
            ReadDocument(doc, archive, options)
        End Sub

    End Class

End Namespace
