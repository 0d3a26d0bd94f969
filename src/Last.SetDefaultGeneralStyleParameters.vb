' Fills in last-used style settings that are still unset, then runs the follow-up routine for the
' current CAD title. Text positions and offsets get defaults whenever they hold NULL or zero. The
' works and suit settings are seeded from the last CAD title only while LEnumWorksLandSuitChange
' is still NULL. After that, control passes to a HOUSING or ARCH routine; any other title gets no
' further step.
Imports Rhino.Geometry

Partial Public Class Last
    Public Sub SetDefaultLastGeneralStyleParameters()
        ' ------------------------------------------------------------ 
        ' 全CADスタイル共通の最後に使用した規定値を設定する
        ' ------------------------------------------------------------ 

        If LMarkDetailsMeasureElevationTextPosition = enumVerticalTextPosition.NULL Then LMarkDetailsMeasureElevationTextPosition = enumVerticalTextPosition.MIDDLE
        ' A zero offset counts as unset, so an offset deliberately set to 0 is turned back into 10
        ' on every call; the same holds for the offsets below.
        If LMarkDetailsMeasureElevationTextPositionOffset = 0R Then LMarkDetailsMeasureElevationTextPositionOffset = 10
        If LMarkDetailsMeasureElevationValueTextPosition = enumVerticalTextPosition.NULL Then LMarkDetailsMeasureElevationValueTextPosition = enumVerticalTextPosition.MIDDLE
        If LMarkDetailsMeasureElevationValueTextPositionOffset = 0R Then LMarkDetailsMeasureElevationValueTextPositionOffset = 8
        If LDimEditInteriorTextPosition = enumVerticalTextPosition.NULL Then LDimEditInteriorTextPosition = enumVerticalTextPosition.MIDDLE
        If LDimEditInteriorTextPositionOffset = 0R Then LDimEditInteriorTextPositionOffset = 10
        If LMarkLengthTextPosition = enumVerticalTextPosition.NULL Then LMarkLengthTextPosition = enumVerticalTextPosition.MIDDLE
        If LMarkLengthTextPositionOffset = 0R Then LMarkLengthTextPositionOffset = 10

        ' This block runs only while the works setting is NULL, so once it is seeded, later calls
        ' leave these values alone.
        If LEnumWorksLandSuitChange = eEnumWorksLandSuitChange.NULL Then
            DotSuitRead(MySet.LastCADTitle, False)

            ' CurrentCADTitle is checked right after DotSuitRead. With NONE the sub returns before
            ' the notated defaults and the per-title routines, and the works setting stays NULL,
            ' so the next call tries the seeding again.
            If CurrentCADTitle = enumCADTitle.NONE Then Exit Sub

            Select Case CurrentCADTitle
                Case enumCADTitle.HOUSING
                    LEnumWorksLandSuitChange = eEnumWorksLandSuitChange.主に図種選択
                    LEnumSuitChangeSubType_DRCType = eEnumSuitChangeSubTypeDRCType.DRAW_図種選択
                    LEnumSuitChangeSubType_DRCType = eEnumSuitChangeSubTypeDRCType.DRAW_図種選択
                    LEnumThreeView = eEnumSlipType_3Dview.DRAW
                    LEnumThreeViewStyle = eEnumSlipType_3DviewStyle.DRAW_横4面図
                    LEnumNotatedComment = eEnumNotatedComment.総
                    LEnumShowInputDimension = eEnumSlipType_ShowInputDimension.On
                Case Else
                    ' Only ARCH matches here. Other titles get no works or view defaults, but they
                    ' still get the notated defaults below.
                    Select Case CurrentCADTitle
                        Case enumCADTitle.ARCH
                            LEnumWorksLandSuitChange = eEnumWorksLandSuitChange.主に図種選択

                            LEnumThreeView = eEnumSlipType_3Dview.DRAW
                            LEnumThreeViewStyle = eEnumSlipType_3DviewStyle.DRAW_横4面図
                    End Select
            End Select

            LEnumNotatedShowDefault = eEnumSlipType_NotatedShowDefault.On
            LEnumNotatedShowSecond = eEnumSlipType_NotatedShowSecond.Off
            LEnumNotatedUnit = eEnumSlipType_NotatedUnit.mmcm
            ' For HOUSING this repeats the value already set in its case, and it also gives ARCH
            ' and other titles the On setting.
            LEnumShowInputDimension = eEnumSlipType_ShowInputDimension.On
        End If

        ' This runs whether or not the seeding block ran. NONE and any title besides HOUSING and
        ' ARCH match no case.
        Select Case CurrentCADTitle
            Case enumCADTitle.HOUSING
                Last_ForAllCADTitle()
            Case enumCADTitle.ARCH
                Last_ForAllCADTitle_ARCH()
        End Select
    End Sub
End Class
