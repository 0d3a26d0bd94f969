' Generates dimension annotations in a Rhino document from per-document settings, calling a
' matching creation routine on this Insert instance for each setting that equals an enabling
' resource value. ApplySettings covers door, frame, back panel, bright panel, bending text and MDF
' carcass dimensions. It can stop early when the empty-text setting equals a forbidden character.
' ApplyRadialDimensions and ApplyLinearDimensions first call DeleteSolnetiaDimensions and then,
' only when it returns true, JDimensionsCreate. They then run feature-specific calls and pass a
' laser angular dimension list through a chain of filters into creation calls. Every flag is
' checked on its own in fixed order, so several steps can run in one call.
Imports BrariRex.My.Resources.Resources
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Input.Custom

Partial Public Class Insert
    ''' <summary>
    ''' Returns True on every path, including the early exit, so a caller cannot tell from the
    ''' result whether any dimensions were created. Settings are read once and shared by all checks
    ''' below.
    ''' </summary>
    Friend Function ApplySettings(doc As RhinoDoc) As Object
        If True Then
            Dim settings As DocumentSettings = GetDocumentSettings()
            ' The forbidden-symbol check runs only when ShowCmdDebug accepts CmdDebug; otherwise
            ' the empty-text setting is never examined.
            If ShowCmdDebug(CmdDebug) Then
                ' Each of these characters, built from character codes, is compared with the whole
                ' JDefaultEmptyText value, so a value that merely contains one of them, or holds
                ' two of them, does not match.
                Dim forbiddenSymbols As String() = {Chr(34), Chr(163), ChrW(8220), ChrW(8221)}

                For Each symbol In forbiddenSymbols
                    If symbol = GetDocSetting(settings, JDefaultEmptyText) Then

                        ' Returning here skips every dimension call below; the message box blocks
                        ' until the user dismisses it.
                        MsgBox(SpecialSymbolsInDocSettingsAreForbidden, , $"JCreateDimensionsForAllDoors")
                        Return True
                    End If
                Next
            End If

            ' Each line tests one setting for exact equality with a resource string. The door and
            ' frame hole settings compare against TDActive and the others against On, so any other
            ' stored value leaves that step skipped.
            If GetDocSetting(settings, JDoorHoleDim) = My.Resources.TDActive Then JCreateDimForAllDoorsForTJStyle(Me, doc)
            If GetDocSetting(settings, JDoorHoleDimUnder) = My.Resources.TDActive Then JCreateDimForAllDoorsForTJStyleUnder(Me, doc)
            If GetDocSetting(settings, JDoorHoleDimMitte) = My.Resources.TDActive Then JCreateDimForAllDoorsForTJStyleMitte(Me, doc)
            If GetDocSetting(settings, JBackpanelTwoDimensions) = My.Resources.On Then JCreateDimForBackpanelForTJStyle(Me, doc)
            If GetDocSetting(settings, JFrameHoleDim) = My.Resources.TDActive Then JCreateDimForAllFramesForTJStyle(Me, doc)
            If GetDocSetting(settings, JFrameHoleDimUnder) = My.Resources.TDActive Then JCreateDimForAllFramesForTJStyleUnder(Me, doc)
            ' These three calls also pass this class's ObjectAttributes member, unlike the calls
            ' above them.
            If GetDocSetting(settings, JBrightPanels) = My.Resources.On Then JCreateDimForAllDoorRBForTJStyle(Me, doc, ObjectAttributes)
            If GetDocSetting(settings, BendingText) = My.Resources.On Then JCreateDimForBendingText(Me, doc, ObjectAttributes)
            If GetDocSetting(settings, JMDFCarcasses) = My.Resources.On Then JCreateDimForMDFCarcasses(Me, doc, ObjectAttributes)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Uses the same laser setting flags as ApplyLinearDimensions but calls the BilligerJakob
    ''' creation variants and adds a radial pass at the end.
    ''' </summary>
    Friend Function ApplyRadialDimensions(doc As RhinoDoc) As Object
        If True Then
            Dim settings As DocumentSettings = GetDocumentSettings()
            ' JDimensionsCreate runs only when DeleteSolnetiaDimensions reports true.
            If DeleteSolnetiaDimensions(doc) Then
                JDimensionsCreate(doc, "")
            End If

            ' Most features have three flags (plain, Under, Mitte), each tested separately, so all
            ' three variants can be created in one run.
            If GetDocSetting(settings, JGlasAuftrageDim) = My.Resources.On Then JCreateDimForAllGlassesForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JGlasAuftrageUnderDim) = My.Resources.On Then JCreateDimForAllGlassesForBilligerJakobUnder(Me, doc)
            If GetDocSetting(settings, JGlasAuftrageMitteDim) = My.Resources.On Then JCreateDimForAllGlassesForBilligerJakobMitte(Me, doc)
            If GetDocSetting(settings, JRWithoutAusschnitteDim) = My.Resources.On Then JCreateDimForAllDoorsForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JRWithoutAusschnitteUnderDim) = My.Resources.On Then JCreateDimForAllDoorsForBilligerJakobUnder(Me, doc)
            If GetDocSetting(settings, JRWithoutAusschnitteMitteDim) = My.Resources.On Then JCreateDimForAllDoorsForBilligerJakobMitte(Me, doc)
            If GetDocSetting(settings, JIPadDeck) = My.Resources.On Then JCreateDimForAllDoorIPadForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JIPadDeckUnder) = My.Resources.On Then JCreateDimForAllDoorIPadUnderForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JSchlossaustrittDim) = My.Resources.On Then JCreateDimForAllSchlossZRuheLForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JWSchlossUnderDim) = My.Resources.On Then JCreateDimForAllSchlossZRuheLUnderForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JWSchlossMitteDim) = My.Resources.On Then JCreateDimForAllSchlossZRuheLMitteForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JRahmenDim) = My.Resources.On Then JCreateDimForAllDoorsFrameForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JRahmenUnderDim) = My.Resources.On Then JCreateDimForAllDoorsFrameForBilligerJakobUnder(Me, doc)
            If GetDocSetting(settings, JRahmenMitteDim) = My.Resources.On Then JCreateDimForAllDoorsFrameForBilligerJakobMitte(Me, doc)
            If GetDocSetting(settings, JHoleDim) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakob(Me, doc)
            If GetDocSetting(settings, JHoleUnderDim) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobUnder(Me, doc)
            If GetDocSetting(settings, JHoleMitteDim) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobMitte(Me, doc)

            ' An exception from any laser step is discarded by the empty Catch and skips the
            ' remaining steps of this block; the radial block below still runs.
            If True Then
                Try
                    ' The laser angle list is fetched once and then narrowed step by step. The
                    ' under-panel filter starts from the full list; the later filters receive the
                    ' output of the previous filter, not the full list.
                    Dim laserAngleDimensions As List(Of AngularDimension) = CallLaserForAngularDimensions(Me, doc)
                    ' The new list copies the element references, so reassigning
                    ' laserAngleDimensions below leaves this full set intact for the under-panel
                    ' filter.
                    Dim allLaserAngleDimensions As New List(Of AngularDimension)(laserAngleDimensions)

                    If GetDocSetting(settings, JVertLaserUnderXDim) = My.Resources.On Then
                        ' Example: with the X flag and the Ruhe flag on and both Y flags off, the
                        ' Ruhe filter receives the left-side filter output rather than the full
                        ' list.
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForLeftSidePanel(laserAngleDimensions)
                        CreateAngularDimensionsXForBilligerJakobAny(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JHorLaserUnderYDim) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForUnderPanel(allLaserAngleDimensions)
                        CreateAngularDimensionsYForBilligerJakobAny(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JHorLaserMitteYDim) = My.Resources.On Then
                        ' The Mitte step reuses the under-panel filter on whatever the previous
                        ' enabled step left; if this is the only enabled flag, it receives the
                        ' full list.
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsYForBilligerJakobAny(laserAngleDimensions)
                    End If

                    If GetDocSetting(settings, JVertLaserDimRuhe) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRube(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JVertLaserDimRubeUnder) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRubeUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JVertLaserDimRubeMitte) = My.Resources.On Then
                        ' Same filter as the Under step above, so when both Under and Mitte are
                        ' on, the list is filtered twice in a row.
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRubeUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                    End If

                Catch ex As Exception
                End Try
            End If

            ' This second pass reuses the laser flags to add radial and hole dimensions; its own
            ' empty Catch stops a failure here from reaching the caller.
            If True Then
                Try

                    If GetDocSetting(settings, JVertLaserUnderXDim) = My.Resources.On Then CreateRadialDimensionsXForAnyPanel(doc)
                    If GetDocSetting(settings, JHorLaserUnderYDim) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobRUnderY(Me, doc)
                    If GetDocSetting(settings, JHorLaserMitteYDim) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobRMitteY(Me, doc)

                    If GetDocSetting(settings, JVertLaserDimRuhe) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobRSchlossUZLI(Me, doc)
                    If GetDocSetting(settings, JVertLaserDimRubeUnder) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobRSchlossUZRU(Me, doc)
                    If GetDocSetting(settings, JVertLaserDimRubeMitte) = My.Resources.On Then JCreateDimForAllHolesForBilligerJakobRSchlossUZRM(Me, doc)
                Catch ex As Exception
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Unlike ApplyRadialDimensions, no full copy of the laser list is kept, so every filter,
    ''' including the first under-panel one, works on the output of the previous enabled filter.
    ''' </summary>
    Friend Function ApplyLinearDimensions(doc As RhinoDoc) As Object
        If True Then
            Dim settings As DocumentSettings = GetDocumentSettings()
            If DeleteSolnetiaDimensions(doc) Then
                JDimensionsCreate(doc, "")
            End If

            ' The lock, glass, fitting and hole steps use the VerticalJakob variants; each flag is
            ' tested on its own as in the methods above.
            If GetDocSetting(settings, JWSchlossUnderDim) = My.Resources.On Then JCreateDimForAllSchlossForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JWGlasAuftrageUnderDim) = My.Resources.On Then JCreateDimForAllGlassesForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JWGlasStasheUnderDim) = My.Resources.On Then JCreateDimForAllGlassStasheForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JWBeschlagDim) = My.Resources.On Then JCreateDimForAllBeschlagForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JWHoleDim) = My.Resources.On Then JCreateDimForAllHolesForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JWHoleUnderDim) = My.Resources.On Then JCreateDimForAllHolesForVerticalJakobUnder(Me, doc)

            If GetDocSetting(settings, JRWithoutAusschnitteUnderZDim) = My.Resources.On Then JCreateDimForAllDoorsZForVerticalJakob(Me, doc)
            If GetDocSetting(settings, JSchlossaustrittZDim) = My.Resources.On Then JCreateDimForAllSchlossZForVerticalJakob(Me, doc)

            If True Then
                Try
                    Dim laserAngleDimensions As List(Of AngularDimension) = CallLaserForAngularDimensions(Me, doc)

                    If GetDocSetting(settings, JVertLaserUnderXDim) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForLeftSidePanel(laserAngleDimensions)
                        JCreateLaserDimensionsZAUXForVerticalJakob(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JHorLaserUnderYDim) = My.Resources.On Then
                        ' Example: with the X and Y flags both on, the Y dimensions are built only
                        ' from laser dimensions that passed both the left-side and the under-panel
                        ' filters.
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsYForAnyPanel(laserAngleDimensions)
                        ' Both creation calls in this step receive the same filtered list
                        ' instance.
                        JCreateLaserDimensionsYForVerticalJakob(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JHorLaserMitteYDim) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsYForAnyPanel(laserAngleDimensions)
                        JCreateLaserDimensionsYForVerticalJakob(laserAngleDimensions)
                    End If

                    If GetDocSetting(settings, JVertLaserDimRuhe) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRube(laserAngleDimensions)
                        ' For Ruhe, JCreateLaserDimensionsZ runs before the Z-base angular call;
                        ' the Under and Mitte steps call the two in the opposite order.
                        JCreateLaserDimensionsZ(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JVertLaserDimRubeUnder) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRubeUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                        JCreateLaserDimensionsZ(laserAngleDimensions)
                    End If
                    If GetDocSetting(settings, JVertLaserDimRubeMitte) = My.Resources.On Then
                        laserAngleDimensions = JFilterLaserForAngularDimensionsForZRubeUnderPanel(laserAngleDimensions)
                        CreateAngularDimensionsForZBaseForBilligerJakobRube(laserAngleDimensions)
                        JCreateLaserDimensionsZ(laserAngleDimensions)
                    End If

                Catch ex As Exception
                End Try
            End If

            If True Then
                Try

                    ' Only the X radial call runs in this pass; the hole dimensions that
                    ' ApplyRadialDimensions ties to the other laser flags are not created here.
                    If GetDocSetting(settings, JVertLaserUnderXDim) = My.Resources.On Then CreateRadialDimensionsXForAnyPanel(doc)

                Catch ex As Exception
                End Try
            End If

        End If
    End Function
End Class
