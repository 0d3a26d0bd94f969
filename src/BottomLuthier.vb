' Refreshes cached values of the part's dimension annotations. Each one is looked up in the Rhino
' document by a stored object id, its geometry is cast to the expected dimension type, and both
' the dimension object and its numeric value as text are kept in fields shared across the partial
' class. UpdateDimensions covers the base linear, angular and radial set, choosing which ids to
' read from CurrentConfiguration, BarSpacingLayer and SingleCenterTop.
' ApplyLinearAndAngularDimensions and ApplyDimensionSettings read further bar and fan dimensions
' without any configuration test. Each group is gated by a DatosGenerales flag and wrapped in its
' own Try, so a missing or mistyped dimension stops only the rest of that group; fields it did not
' reach keep their earlier values, and since none of the functions returns a value, callers get
' Nothing and rely on the fields.
Imports System.IO.Ports
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Display


Partial Public Class Bottom

#Region "CorrectDimensions"
    ''' <summary>
    ''' Each lookup is a chain: Find returns Nothing when no object has the id, and TryCast returns
    ''' Nothing when the geometry is another annotation type. Either way the next member access
    ''' throws and the enclosing Catch silently ends that group. Order inside a Try therefore
    ''' matters: a dimension listed earlier is refreshed even when a later one fails.
    ''' </summary>
    Friend Function UpdateDimensions(ByVal doc As RhinoDoc) As Object
        'CORRECGIR ACETATOS
        Dim ds2 As DocumentSettings = DatosGenerales()
        'BOTTOM
        If (DatosGenerales().dimforBot = True) Then
            Try
                ' This is the first read of the bottom group, so if this id is stale none of the
                ' bottom fields below are refreshed.
                RechazosLBackB = TryCast(doc.Objects.Find(iLinearDimBackRechazosB).Geometry, LinearDimension)
                ' ToString without a format uses the current culture, so 12.5 becomes "12.5" or
                ' "12,5" depending on the machine, unlike the angular values further down which
                ' use stored format strings.
                RechazosLBackBText = RechazosLBackB.NumericValue.ToString()

                RechazosRBackB = TryCast(doc.Objects.Find(iLinearDimRearRechazosB).Geometry, LinearDimension)
                RechazosRBackBText = RechazosRBackB.NumericValue.ToString()

                RechazosLFrontB = TryCast(doc.Objects.Find(iLinearDimFrontRechazosB).Geometry, LinearDimension)
                RechazosLFrontBText = RechazosLFrontB.NumericValue.ToString()

                RechazosRFrontB = TryCast(doc.Objects.Find(iLinearDimRFrontRechazosB).Geometry, LinearDimension)
                RechazosRFrontBText = RechazosRFrontB.NumericValue.ToString()

                ' Center dimensions are read for barra2, TripleBarra and V_Base; Rinforzo skips
                ' them.
                If (CurrentConfiguration = Configuration.barra2) Or CurrentConfiguration = Configuration.TripleBarra Or CurrentConfiguration = Configuration.V_Base Then
                    RechazosCLeftB = TryCast(doc.Objects.Find(iLinearDimCRechazosB).Geometry, LinearDimension)
                    RechazosCLeftBText = RechazosCLeftB.NumericValue.ToString()

                    RechazosCRigthB = TryCast(doc.Objects.Find(iLinearDimRCRechazosB).Geometry, LinearDimension)
                    RechazosCRigthBText = RechazosCRigthB.NumericValue.ToString()
                End If

                ' On the bottom only the left Pindo dimension is read for Rinforzo and
                ' TripleBarra, whereas the top block also reads the right one plus two bar
                ' dimensions.
                If (CurrentConfiguration = Configuration.Rinforzo Or CurrentConfiguration = Configuration.TripleBarra) Then
                    RechazosLPindoB = TryCast(doc.Objects.Find(iLinearDimRinforzoRechazosB).Geometry, LinearDimension)
                    RechazosLPindoBText = RechazosLPindoB.NumericValue.ToString()
                End If

                ' barra2 always reads the bar spacing pair, while TripleBarra reads it only when
                ' BarSpacingLayer is True.
                If (CurrentConfiguration = Configuration.barra2) Or (CurrentConfiguration = Configuration.TripleBarra And BarSpacingLayer) Then
                    RechazosBarraSB = TryCast(doc.Objects.Find(iLinearDimBarraSRechazosB).Geometry, LinearDimension)
                    RechazosBarraSBText = RechazosBarraSB.NumericValue.ToString()

                    RechazosBarraP1SB = TryCast(doc.Objects.Find(iLinearDimBarraP1RechazosB).Geometry, LinearDimension)
                    RechazosBarraP1SBText = RechazosBarraP1SB.NumericValue.ToString()
                End If

            Catch ex As Exception

            End Try
        End If

        'TOP
        If (DatosGenerales().dimforTop = True) Then
            ' The top linear group has its own Try, so a failure in the bottom group does not
            ' block these reads.
            Try
                RechazosLBackT = TryCast(doc.Objects.Find(iLinearDimBackRechazosT).Geometry, LinearDimension)
                RechazosLBackTText = RechazosLBackT.NumericValue.ToString()

                RechazosRBackT = TryCast(doc.Objects.Find(iLinearDimRearRechazosT).Geometry, LinearDimension)
                RechazosRBackTText = RechazosRBackT.NumericValue.ToString()

                RechazosLFrontT = TryCast(doc.Objects.Find(iLinearDimFrontRechazosT).Geometry, LinearDimension)
                RechazosLFrontTText = RechazosLFrontT.NumericValue.ToString()

                RechazosRFrontT = TryCast(doc.Objects.Find(iLinearDimRFrontRechazosT).Geometry, LinearDimension)
                RechazosRFrontTText = RechazosRFrontT.NumericValue.ToString()

                If (CurrentConfiguration = Configuration.barra2) Or CurrentConfiguration = Configuration.TripleBarra Or CurrentConfiguration = Configuration.V_Base Then
                    ' TripleBarra is excluded here, so only barra2 and V_Base read the center left
                    ' and P1 dimensions, while all three configurations still reach BarraST below.
                    ' For example, V_Base with SingleCenterTop True refreshes CLeftT, BarraP1ST
                    ' and BarraST but leaves RechazosCRigthT as it was.
                    If (CurrentConfiguration = Configuration.TripleBarra) = False Then
                        RechazosCLeftT = TryCast(doc.Objects.Find(iLinearDimCRechazosT).Geometry, LinearDimension)
                        RechazosCLeftTText = RechazosCLeftT.NumericValue.ToString()

                        If SingleCenterTop = False Then
                            RechazosCRigthT = TryCast(doc.Objects.Find(iLinearDimRCRechazosT).Geometry, LinearDimension)
                            RechazosCRigthTText = RechazosCRigthT.NumericValue.ToString()
                        End If

                        RechazosBarraP1ST = TryCast(doc.Objects.Find(iLinearDimBarraP1RechazosT).Geometry, LinearDimension)
                        RechazosBarraP1STText = RechazosBarraP1ST.NumericValue.ToString()
                    End If

                    RechazosBarraST = TryCast(doc.Objects.Find(iLinearDimBarraSRechazosT).Geometry, LinearDimension)
                    RechazosBarraSTText = RechazosBarraST.NumericValue.ToString()
                End If

                ' For Rinforzo and TripleBarra the top reads both Pindo sides plus BarraMR and
                ' BarraPR.
                If (CurrentConfiguration = Configuration.Rinforzo Or CurrentConfiguration = Configuration.TripleBarra) Then
                    RechazosLPindoT = TryCast(doc.Objects.Find(iLinearDimRinforzoRechazosT).Geometry, LinearDimension)
                    RechazosLPindoTText = RechazosLPindoT.NumericValue.ToString()

                    RechazosRPindoT = TryCast(doc.Objects.Find(iLinearDimRRinforzoRechazosT).Geometry, LinearDimension)
                    RechazosRPindoTText = RechazosRPindoT.NumericValue.ToString()

                    RechazosBarraMRT = TryCast(doc.Objects.Find(iLinearDimBarraMRRechazosT).Geometry, LinearDimension)
                    RechazosBarraMRTText = RechazosBarraMRT.NumericValue.ToString()

                    RechazosBarraPRT = TryCast(doc.Objects.Find(iLinearDimBarraPRRechazosT).Geometry, LinearDimension)
                    RechazosBarraPRTText = RechazosBarraPRT.NumericValue.ToString()
                End If

            Catch ex As Exception

            End Try
        End If

        ' The angular fan dimensions use the same dimforTop flag as the block above but their own
        ' Try, so a missing top linear dimension does not stop the fan angles from refreshing.
        If (DatosGenerales().dimforTop = True) Then
            Try
                RechazoFanLB = TryCast(doc.Objects.Find(angularFanLB).Geometry, AngularDimension)
                ' Each angle is formatted with its own format field, so the text shown can differ
                ' in precision from one dimension to the next.
                RechazoFanLBText = RechazoFanLB.NumericValue.ToString(RechazoFanLBFormat)

                RechazoFanRB = TryCast(doc.Objects.Find(angularFanRB).Geometry, AngularDimension)
                RechazoFanRBText = RechazoFanRB.NumericValue.ToString(RechazoFanRBFormat)

                RechazoFanLF = TryCast(doc.Objects.Find(angularFanLF).Geometry, AngularDimension)
                RechazoFanLFText = RechazoFanLF.NumericValue.ToString(RechazoFanLFFormat)

                RechazoFanRF = TryCast(doc.Objects.Find(angularFanRF).Geometry, AngularDimension)
                RechazoFanRFText = RechazoFanRF.NumericValue.ToString(RechazoFanRFFormat)

                ' The branches split on BarSpacingLayer. TripleBarra without it, and V_Base, read
                ' only the left S1 angle; barra2, and TripleBarra with it, read both S1 angles.
                ' Rinforzo matches neither branch and reads no S1 angle.
                If (CurrentConfiguration = Configuration.TripleBarra And BarSpacingLayer = False) Or (CurrentConfiguration = Configuration.V_Base) Then
                    RechazoFanLS1 = TryCast(doc.Objects.Find(angularFanLS1).Geometry, AngularDimension)
                    RechazoFanLS1Text = RechazoFanLS1.NumericValue.ToString(RechazoFanLS1Format)
                ElseIf (CurrentConfiguration = Configuration.barra2) Or (CurrentConfiguration = Configuration.TripleBarra And BarSpacingLayer) Then
                    RechazoFanLS1 = TryCast(doc.Objects.Find(angularFanLS1).Geometry, AngularDimension)
                    RechazoFanLS1Text = RechazoFanLS1.NumericValue.ToString(RechazoFanLS1Format)

                    RechazoFanRS1 = TryCast(doc.Objects.Find(angularFanRS1).Geometry, AngularDimension)
                    RechazoFanRS1Text = RechazoFanRS1.NumericValue.ToString(RechazoFanRS1Format)
                End If

                ' Rinforzo and TripleBarra add the R and M angle pairs.
                If CurrentConfiguration = Configuration.Rinforzo Or CurrentConfiguration = Configuration.TripleBarra Then
                    RechazoFanLCR = TryCast(doc.Objects.Find(angularFanLR).Geometry, AngularDimension)
                    RechazoFanLCRText = RechazoFanLCR.NumericValue.ToString(RechazoFanLCRFormat)

                    RechazoFanRCR = TryCast(doc.Objects.Find(angularFanRR).Geometry, AngularDimension)
                    RechazoFanRCRText = RechazoFanRCR.NumericValue.ToString(RechazoFanRCRFormat)

                    RechazoFanLM = TryCast(doc.Objects.Find(angularFanLM).Geometry, AngularDimension)
                    RechazoFanLMText = RechazoFanLM.NumericValue.ToString(RechazoFanLMFormat)

                    RechazoFanRM = TryCast(doc.Objects.Find(angularFanRM).Geometry, AngularDimension)
                    RechazoFanRMText = RechazoFanRM.NumericValue.ToString(RechazoFanRMFormat)
                End If

                ' The center fan angle is read only for barra2 and TripleBarra, not for V_Base.
                If CurrentConfiguration = Configuration.barra2 Or CurrentConfiguration = Configuration.TripleBarra Then
                    RechazoFanCenter = TryCast(doc.Objects.Find(angularFanCenter).Geometry, AngularDimension)
                    RechazoFanCenterText = RechazoFanCenter.NumericValue.ToString(RechazoFanCenterFormat)
                End If

            Catch ex As Exception

            End Try
        End If

        'SIDES
        If (DatosGenerales().dimforSides = True) Then
            Try

            Catch ex As Exception

            End Try
        End If

        If (DatosGenerales().dimForFans = True) Then
            ' This group reads radial dimensions for the rosettes and fans, and each text
            ' conversion has its own inner Try.
            Try
                'ROSETONS LEFT & RIGHT
                RechazoRosR = TryCast(doc.Objects.Find(RadialRosetonR).Geometry, RadialDimension)

                Try
                    ' The inner Try catches a failed cast, where TryCast gave Nothing, so the next
                    ' radial dimension is still read and this text field keeps its old value. A
                    ' missing id instead throws at .Geometry above, which only the outer Catch
                    ' handles, ending the whole radial group.
                    RechazoRosRText = RechazoRosR.NumericValue.ToString()
                Catch ex As Exception

                End Try

                ' The left rosette is read after the right one, so a missing right-rosette id
                ' leaves this unread too.
                RechazoRos = TryCast(doc.Objects.Find(RadialRosetonL).Geometry, RadialDimension)

                Try
                    RechazoRosText = RechazoRos.NumericValue.ToString()
                Catch ex As Exception

                End Try

                RechazoFanRFT = TryCast(doc.Objects.Find(radialFanRFT).Geometry, RadialDimension)

                Try
                    RechazoFanRFTText = RechazoFanRFT.NumericValue.ToString()
                Catch ex As Exception

                End Try

                ' barra2 and TripleBarra add two more radial fan dimensions.
                If CurrentConfiguration = Configuration.barra2 Or CurrentConfiguration = Configuration.TripleBarra Then
                    RechazoFanRRS2 = TryCast(doc.Objects.Find(RadialFrsR).Geometry, RadialDimension)

                    Try
                        RechazoFanRRS2Text = RechazoFanRRS2.NumericValue.ToString()
                    Catch ex As Exception

                    End Try

                    RechazoFanRRS1 = TryCast(doc.Objects.Find(radialFanRRS1).Geometry, RadialDimension)

                    Try
                        RechazoFanRRS1Text = RechazoFanRRS1.NumericValue.ToString()
                    Catch ex As Exception

                    End Try
                End If

                ' Only V_Base reads a center rosette radius.
                If CurrentConfiguration = Configuration.V_Base Then
                    RechazoRosC = TryCast(doc.Objects.Find(RadialRosetonC).Geometry, RadialDimension)

                    Try
                        RechazoRosCText = RechazoRosC.NumericValue.ToString()
                    Catch ex As Exception

                    End Try
                End If

            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' Reads further bottom bar and top fan dimensions without checking CurrentConfiguration. In a
    ''' configuration lacking these objects the lookups fail inside the Try blocks and the fields
    ''' stay unchanged.
    ''' </summary>
    Friend Function ApplyLinearAndAngularDimensions(ByVal doc As RhinoDoc) As Object
        Dim ds2 As DocumentSettings = DatosGenerales()
        If (DatosGenerales().dimforBot = True) Then
            ' BarraMB sits in its own Try, so its absence does not stop the four bar dimensions in
            ' the next group.
            Try
                RechazosBarraMB = TryCast(doc.Objects.Find(iLinearDimBarraMRechazosB).Geometry, LinearDimension)
                RechazosBarraMBText = RechazosBarraMB.NumericValue.ToString()
            Catch ex As Exception

            End Try
        End If

        If (DatosGenerales().dimforBot = True) Then
            Try
                ' P1M is read first in this group; if it fails, MR, PR and P are not refreshed
                ' either.
                RechazosBarraP1MB = TryCast(doc.Objects.Find(iLinearDimBarraP1MRechazosB).Geometry, LinearDimension)
                RechazosBarraP1MBText = RechazosBarraP1MB.NumericValue.ToString()

                RechazosBarraMRB = TryCast(doc.Objects.Find(iLinearDimBarraMRRechazosB).Geometry, LinearDimension)
                RechazosBarraMRBText = RechazosBarraMRB.NumericValue.ToString()

                RechazosBarraPRB = TryCast(doc.Objects.Find(iLinearDimBarraPRRechazosB).Geometry, LinearDimension)
                RechazosBarraPRBText = RechazosBarraPRB.NumericValue.ToString()

                RechazosBarraPB = TryCast(doc.Objects.Find(iLinearDimBarraPRechazosB).Geometry, LinearDimension)
                RechazosBarraPBText = RechazosBarraPB.NumericValue.ToString()
            Catch ex As Exception

            End Try
        End If

        If (DatosGenerales().dimforTop = True) Then
            ' Reads the S2 and S3 angles on both sides, each formatted with its own format field.
            Try
                RechazoFanLS2 = TryCast(doc.Objects.Find(angularFanLS2).Geometry, AngularDimension)
                RechazoFanLS2Text = RechazoFanLS2.NumericValue.ToString(RechazoFanLS2Format)

                RechazoFanRS2 = TryCast(doc.Objects.Find(angularFanRS2).Geometry, AngularDimension)
                RechazoFanRS2Text = RechazoFanRS2.NumericValue.ToString(RechazoFanRS2Format)

                RechazoFanLS3 = TryCast(doc.Objects.Find(angularFanLS3).Geometry, AngularDimension)
                RechazoFanLS3Text = RechazoFanLS3.NumericValue.ToString(RechazoFanLS3Format)

                RechazoFanRS3 = TryCast(doc.Objects.Find(angularFanRS3).Geometry, AngularDimension)
                RechazoFanRS3Text = RechazoFanRS3.NumericValue.ToString(RechazoFanRS3Format)
            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' Follows the same pattern for the PMR, PMF, PF and MF bottom bar dimensions and the PF and MF
    ''' fan angles on each side, again independent of CurrentConfiguration.
    ''' </summary>
    Friend Function ApplyDimensionSettings(ByVal doc As RhinoDoc) As Object
        Dim ds2 As DocumentSettings = DatosGenerales()
        If (DatosGenerales().dimforBot = True) Then
            ' Reads run in the order PMR, PMF, PF, MF, and a failure at any of them skips the ones
            ' after it.
            Try
                RechazosBarraPMRB = TryCast(doc.Objects.Find(iLinearDimBarraPMRRechazosB).Geometry, LinearDimension)
                RechazosBarraPMRBText = RechazosBarraPMRB.NumericValue.ToString()

                RechazosBarraPMFB = TryCast(doc.Objects.Find(iLinearDimBarraPMFRechazosB).Geometry, LinearDimension)
                RechazosBarraPMFBText = RechazosBarraPMFB.NumericValue.ToString()

                RechazosBarraPFB = TryCast(doc.Objects.Find(iLinearDimBarraPFRechazosB).Geometry, LinearDimension)
                RechazosBarraPFBText = RechazosBarraPFB.NumericValue.ToString()

                RechazosBarraMFB = TryCast(doc.Objects.Find(iLinearDimBarraMFRechazosB).Geometry, LinearDimension)
                RechazosBarraMFBText = RechazosBarraMFB.NumericValue.ToString()
            Catch ex As Exception

            End Try
        End If

        If (DatosGenerales().dimforTop = True) Then
            ' The four fan angles share one Try, so a missing LPF id leaves RPF, LMF and RMF
            ' unrefreshed as well.
            Try
                RechazoFanLPF = TryCast(doc.Objects.Find(angularFanLPF).Geometry, AngularDimension)
                RechazoFanLPFText = RechazoFanLPF.NumericValue.ToString(RechazoFanLPFFormat)

                RechazoFanRPF = TryCast(doc.Objects.Find(angularFanRPF).Geometry, AngularDimension)
                RechazoFanRPFText = RechazoFanRPF.NumericValue.ToString(RechazoFanRPFFormat)

                RechazoFanLMF = TryCast(doc.Objects.Find(angularFanLMF).Geometry, AngularDimension)
                RechazoFanLMFText = RechazoFanLMF.NumericValue.ToString(RechazoFanLMFFormat)

                RechazoFanRMF = TryCast(doc.Objects.Find(angularFanRMF).Geometry, AngularDimension)
                RechazoFanRMFText = RechazoFanRMF.NumericValue.ToString(RechazoFanRMFFormat)
            Catch ex As Exception

            End Try
        End If
    End Function

#End Region

End Class
