Imports System.IO
Imports BrariRex.BrariRex
Imports Rhino.FileIO

' The document-read job: the plug-in's data, written module by module as WriteDocument writes it,
' is read back by ReadDocument; a rejected version reads nothing; the first failing module stops
' the reading.
<Collection("UI")>
Public Class DocumentIOTests

    Private Shared Function Setup() As HostSession
        Dim s As HostSession = HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = True
        p.IsSuspended = False
        p.ImportingParameters = False
        p.LastActive = New Last()
        p.LastPrototype = New Last()
        p.InsertActive = New Insert()
        p.InsertPrototype = New Insert()
        p.BottomActive = New Bottom()
        p.BottomPrototype = New Bottom()
        p.ForefootActive = New Foot()
        p.CurrentDocumentSettings = New DocumentSettings()
        p.m_DocumentData = New DocumentData()
        Return s
    End Function

    ''' <summary>The modules in WriteDocument's order, each written by the plug-in's own writer.</summary>
    Private Shared Function Archive(minor As Integer, ParamArray modules As Object()) As MemoryStream
        Dim ms As New MemoryStream()
        Dim w As New BinaryArchiveWriter(ms)
        w.Write3dmChunkVersion(1, minor)
        For Each m As Object In modules
            Assert.True(BrariRexPlugIn.Instance.WriteSimplePropertiesSorted(m, w))
        Next
        ms.Position = 0
        Return ms
    End Function

    Private Shared Sub Read(s As HostSession, ms As MemoryStream)
        s.PlugIn.LoadDocumentData(s.Doc, New BinaryArchiveReader(ms), New FileReadOptions())
    End Sub

    <Fact>
    Public Sub DocumentWrittenModuleByModuleIsReadBackIntoThePlugInsData()
        Dim s As HostSession = Setup()
        ' The insert is linked even on a hidden, locked layer; the first object of each name counts.
        Dim hidden As Integer = s.Doc.Layers.Add(New Rhino.DocObjects.Layer With {.Name = "HiddenLocked", .IsVisible = False, .IsLocked = True})
        Dim insertId As Guid = s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(1, 2, 3), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexInsert", .LayerIndex = hidden})
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(1, 2, 3), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexInsert"})
        Dim settingId As Guid = s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(0, 0, 0), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexSetting"})
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(0, 0, 0), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexSetting"})
        ' An import with no command running still reads.
        BrariRexPlugIn.Instance.ImportingParameters = True
        PreviewModule.PreviewConduit.AddPreviewObject(Rhino.Geometry.Brep.CreateFromBox(New Rhino.Geometry.BoundingBox(0, 0, 0, 1, 1, 1)), "LAST")
        Dim blv As String = Rhino.Geometry.Brep.CreateFromBox(New Rhino.Geometry.BoundingBox(0, 0, 0, 1, 1, 1)).ToJSON(New Rhino.FileIO.SerializationOptions())
        Dim ms As MemoryStream = Archive(2,
            New Last With {.FeatherEdgeType = 3.5, .ColorGenderAge = "Red", .PatchingUSpans = 7, .BLVString = blv, .IncludeAnkleSection = True, .BLString = blv, .BLIAString = blv}, New Last With {.NoThimble = 2},
            New Insert(), New Insert With {.SubDEdgeLength = 1.5}, New Bottom(), New Bottom With {.SupportPlateGap = 2.5},
            New With {.RetiredSetting = "Old", .MinXPosition = 1.5},
            New DocumentSettings With {.FootModelType = "Scan", .CommandProgress = 0.75})
        Read(s, ms)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Assert.Equal(3.5, p.LastActive.FeatherEdgeType)
        Assert.Equal("Red", p.LastActive.ColorGenderAge)
        Assert.Equal(7, p.LastActive.PatchingUSpans)
        Assert.Equal(2.0, p.LastPrototype.NoThimble)
        Assert.Equal("", p.LastPrototype.ColorGenderAge)
        Assert.Equal(1.5, p.InsertPrototype.SubDEdgeLength)
        Assert.Equal(2.5, p.BottomPrototype.SupportPlateGap)
        ' A setting this version lacks is passed over.
        Assert.Equal(1.5, p.ForefootActive.MinXPosition)
        Assert.Equal("Scan", p.CurrentDocumentSettings.FootModelType)
        Assert.Equal(0.75, p.CurrentDocumentSettings.CommandProgress)
        Assert.False(p.IsSuspended)
        Assert.Equal(insertId, p.m_DocumentData.InsertObjectId)
        Assert.Equal(settingId, p.m_DocumentData.SettingObjectId)
        Assert.Empty(PreviewModule.PreviewConduit.PreviewObjects)
        Assert.NotNull(p.LastActive.BLV)
        ' The ankle section picks the ankle slot of the last's body, not the plain one.
        Assert.Null(p.LastActive.BL)
        Assert.NotNull(p.LastActive.BLIA)
    End Sub

    <Fact>
    Public Sub FirstModuleThatCannotBeReadStopsTheReading()
        Dim s As HostSession = Setup()
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(0, 0, 0), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexInsert"})
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        ' No option last to read into: the second module fails.
        p.LastPrototype = Nothing
        Dim ms As MemoryStream = Archive(2,
            New Last With {.FeatherEdgeType = 4}, New Last(), New Insert(), New Insert(),
            New Bottom(), New Bottom(), New Foot(), New DocumentSettings With {.FootModelType = "Scan"})
        ' An open panel's window is switched off.
        Dim window As System.Windows.Forms.Control = OpenedPanel().Parent
        Try
            Read(s, ms)
            Assert.False(window.Enabled)
        Finally
            Rhino.UI.Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
        Assert.Equal(4.0, p.LastActive.FeatherEdgeType)
        Assert.True(p.IsSuspended)
        Assert.Null(p.CurrentDocumentSettings.FootModelType)
        Assert.Equal(Guid.Empty, p.m_DocumentData.InsertObjectId)
    End Sub

    ' While a build is being edited, the modules are read into the edit copies (the document
    ' settings are not read) and the panel's buttons are switched off.
    <Fact>
    Public Sub DocumentReadWhileEditingFillsTheEditCopiesAndSwitchesThePanelOff()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings.CurrentlyEditing = True
        p.LastActiveBackup = New Last() : p.LastBlank = New Last() : p.InsertActiveBackup = New Insert() : p.InsertBlank = New Insert()
        p.SupportActiveBackup = New Bottom() : p.SupportBlank = New Bottom() : p.ForefootPrototype = New Foot()
        Dim panel As BrariRexPanel = OpenedPanel()
        Try
            Read(s, Archive(2, New Last With {.FeatherEdgeType = 8}, New Last With {.NoThimble = 2}, New Insert With {.SubDEdgeLength = 1},
                            New Insert With {.SubDEdgeLength = 1.5}, New Bottom With {.SupportPlateGap = 2}, New Bottom With {.SupportPlateGap = 2.5}, New Foot With {.MinXPosition = 3}))
            Assert.False(panel.btnShoemaker.Enabled)
        Finally
            Rhino.UI.Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
        Assert.Equal({8.0, 2.0, 1.0, 1.5, 2.0, 2.5, 3.0}, {p.LastActiveBackup.FeatherEdgeType, p.LastBlank.NoThimble, p.InsertActiveBackup.SubDEdgeLength,
                     p.InsertBlank.SubDEdgeLength, p.SupportActiveBackup.SupportPlateGap, p.SupportBlank.SupportPlateGap, p.ForefootPrototype.MinXPosition})
        Assert.Equal(0.0, p.LastActive.FeatherEdgeType)
        Assert.False(p.IsSuspended)
    End Sub

    ' After the read the modules are linked to their objects by name (WriteDocument stores the
    ' geometries as text first); a name that two objects carry links none.
    <Fact>
    Public Sub DocumentReadLinksTheModulesToTheirObjectsAndANameTwoObjectsCarryToNone()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim named As New Rhino.DocObjects.ObjectAttributes With {.Name = "EstheticSmile.userdataId"}
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(1, 0, 0), named)
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(2, 0, 0), named)
        p.LastActive.BLID = Guid.NewGuid()
        ' The insert, the bottom and a foot in session are linked too (tray and jig both for LRRECT).
        p.InsertActive.IncludeInsert = True
        p.InsertActive.InsertTopID = Guid.NewGuid()
        p.BottomActive.IncludeBottom = True
        p.BottomActive.BodyMainID = Guid.NewGuid()
        p.CurrentDocumentSettings.IsFootInSession = True
        p.CurrentDocumentSettings.FootModelType = "LRRECT"
        p.ForefootActive.FootID = Guid.NewGuid()
        p.ForefootActive.Foot2DID = Guid.NewGuid()
        p.StoreGeometriesAsJsonStrings()
        Read(s, Archive(2, p.LastActive, p.LastPrototype, p.InsertActive, p.InsertPrototype,
                        p.BottomActive, p.BottomPrototype, p.ForefootActive, p.CurrentDocumentSettings))
        Assert.Equal(Guid.Empty, p.LastActive.BLID)
        Assert.Equal(Guid.Empty, p.InsertActive.InsertTopID)
        Assert.Equal(Guid.Empty, p.BottomActive.BodyMainID)
        Assert.Equal(Guid.Empty, p.ForefootActive.FootID)
        Assert.Equal(Guid.Empty, p.ForefootActive.Foot2DID)
    End Sub

    ' A document of the old format (minor version 0) holds each module as a serialized object in
    ' its own chunk; reading converts each into the plug-in's module.
    <Fact>
    Public Sub DocumentOfTheOldFormatIsConvertedIntoThePlugInsData()
        Dim s As HostSession = Setup()
        Dim ms As New MemoryStream()
        Dim w As New BinaryArchiveWriter(ms)
        w.Write3dmChunkVersion(1, 0)
        For Each m As Object In New Object() {New Last With {.FeatherEdgeType = 6}, New Last(), New Insert With {.HasBeenSculpted = True}, New Insert(),
                                              New Bottom With {.BuildBottomBody = True}, New Bottom(), New Foot With {.MinXPosition = 2, .Tag = "T"},
                                              New DocumentSettings With {.FootModelType = "Scan", .UsingConduits = True, .ShowSurfacesWhenUpdating = True}}
            Dim bytes As New MemoryStream()
            Call New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(bytes, m)
            w.Write3dmChunkVersion(1, 0)
            w.WriteByteArray(bytes.ToArray())
        Next
        ms.Position = 0
        Read(s, ms)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Assert.Equal(6.0, p.LastActive.FeatherEdgeType)
        Assert.True(p.InsertActive.HasBeenSculpted)
        Assert.True(p.BottomActive.BuildBottomBody)
        Assert.Equal(2.0, p.ForefootActive.MinXPosition)
        Assert.Equal("T", p.ForefootActive.Tag)
        Assert.Equal("Scan", p.CurrentDocumentSettings.FootModelType)
        Assert.Equal({True, True}, {p.CurrentDocumentSettings.UsingConduits, p.CurrentDocumentSettings.ShowSurfacesWhenUpdating})
        Assert.False(p.IsSuspended)
    End Sub

    ' A module of the old format that cannot be converted stops the reading.
    <Fact>
    Public Sub OldFormatModuleThatCannotBeConvertedStopsTheReading()
        Dim s As HostSession = Setup()
        Dim ms As New MemoryStream()
        Dim w As New BinaryArchiveWriter(ms)
        w.Write3dmChunkVersion(1, 0)
        w.Write3dmChunkVersion(1, 0)
        w.WriteByteArray(New Byte() {1, 2, 3})
        ms.Position = 0
        Read(s, ms)
        Assert.True(BrariRexPlugIn.Instance.IsSuspended)
    End Sub

    ' Nothing is read before the plug-in is ready, nor from data that holds only its version.
    <Fact>
    Public Sub NothingIsReadBeforeThePlugInIsReadyOrFromAVersionAlone()
        Dim s As HostSession = Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsInitialized = False
        Read(s, Archive(2, New Last With {.FeatherEdgeType = 5}))
        Assert.Equal(0.0, p.LastActive.FeatherEdgeType)
        p.IsInitialized = True
        s.Doc.Objects.AddPoint(New Rhino.Geometry.Point3d(0, 0, 0), New Rhino.DocObjects.ObjectAttributes With {.Name = "BrariRexSetting"})
        Read(s, Archive(2))
        Assert.Equal(Guid.Empty, p.m_DocumentData.SettingObjectId)
    End Sub

    <Fact>
    Public Sub VersionWithMinorOneIsRejectedAndNothingIsRead()
        Dim s As HostSession = Setup()
        Dim ms As MemoryStream = Archive(1, New Last With {.FeatherEdgeType = 5})
        ' The rejection is told in a message box.
        Dim shown As ShownWindows.Shown = Assert.Single(MessageBoxes(Closing(Sub() Read(s, ms))))
        Assert.Contains("The BrariRex data in this document cannot be read by this version.", shown.Texts)
        Assert.Equal(0.0, BrariRexPlugIn.Instance.LastActive.FeatherEdgeType)
    End Sub

End Class
