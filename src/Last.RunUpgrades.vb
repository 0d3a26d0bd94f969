' Runs a set of document upgrade steps on a Rhino document for the active tree entry, passing each
' step the same Last instance and document. When the scale flag is set, the steps that run are
' chosen by matching the settings name against fixed labels. Otherwise every step runs in a fixed
' order.
Imports System

Partial Public Class Last

    ''' <summary>
    ''' The result does not depend on either argument or on which steps ran.
    ''' </summary>
    Friend Function RunUpgrades(doc As Rhino.RhinoDoc, scale As Boolean) As Boolean
        ' Both lookups use the same ActiveTrees.At key, so the settings and the Last instance come
        ' from the same entry.
        Dim DS As DocumentSettings = [SET](ActiveTrees.At)
        Dim LST As Last = LST_.Item(ActiveTrees.At)
        ' When scale is True, each check is a separate If, not an ElseIf, so one name can start
        ' several upgraders, which then run in the order written.
        If scale = True Then


            ' If Contains matches by substring, "Tulip_TULIP_ultra_v3_Axis 26L" passes this test
            ' and the two below it, so the layer, block and text style upgraders all run for it.
            If Contains(Tree1.DS.name(DS), "Tulip") Then LayerUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Tulip_TULIP_ultra_v3") Then BlockUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Tulip_TULIP_ultra_v3_Axis 26L") Then TextStyleUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Lily II") Then DimensionUpgrader.lineout_scale(LST, doc)
            ' The plain "Fusion" test already accepts any name the other three Fusion tests
            ' accept, under substring matching; "Dulip V1" is the only separate case.
            If Contains(Tree1.DS.name(DS), "Fusion (Rigid #1)") Or Contains(Tree1.DS.name(DS), "Fusion") Or Contains(Tree1.DS.name(DS), "Fusion Neutral") Or Contains(Tree1.DS.name(DS), "Fusion_BBGC") Or Contains(Tree1.DS.name(DS), "Dulip V1") Then HatchUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Rigid #1") Or Contains(Tree1.DS.name(DS), "Rigid #2") Then LinetypeUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Rigid #3") Or Contains(Tree1.DS.name(DS), "Rigid #4") Then ViewUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Lotus") Then ColorUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Falcon 16") Or Contains(Tree1.DS.name(DS), "Falcon 18") Then CurveUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Zip (Hybrid)") Then SurfaceUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Zip 2.0 (Hybrid)") Or Contains(Tree1.DS.name(DS), "Zip WHCM") Or Contains(Tree1.DS.name(DS), "Rocket 2.0") Then PointUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Zip 3.0 (Hybrid)") Then MeshUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "CRAZY") Then GroupUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Symbiosis") Then LightUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "CRAZY 2 v3") Or Contains(Tree1.DS.name(DS), "CRAZY 2.0") Then MaterialUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "CRAZY 2.5") Then ObjectAttributeUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "CRAZY 3") Or Contains(Tree1.DS.name(DS), "CRAZY 4") Then UserDataUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Peony") Or Contains(Tree1.DS.name(DS), "Free Flower") Then ToolpathUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Magic") Then PlotUpgrader.lineout_scale(LST, doc)
            If Contains(Tree1.DS.name(DS), "Swan 3.0") Then ExtentsUpgrader.lineout_scale(LST, doc)
            ' Under substring matching, "Swan 3.0" also passes this test, so it gets both the
            ' extents and license upgraders.
            If Contains(Tree1.DS.name(DS), "Swan") Then LicenseUpgrader.lineout_scale(LST, doc)

        Else


            ' In this branch all 21 upgraders run unconditionally, in the same order as the checks
            ' above.
            LayerUpgrader.lineout_scale(LST, doc)
            BlockUpgrader.lineout_scale(LST, doc)
            TextStyleUpgrader.lineout_scale(LST, doc)
            DimensionUpgrader.lineout_scale(LST, doc)
            HatchUpgrader.lineout_scale(LST, doc)
            LinetypeUpgrader.lineout_scale(LST, doc)
            ViewUpgrader.lineout_scale(LST, doc)
            ColorUpgrader.lineout_scale(LST, doc)
            CurveUpgrader.lineout_scale(LST, doc)
            SurfaceUpgrader.lineout_scale(LST, doc)
            PointUpgrader.lineout_scale(LST, doc)
            MeshUpgrader.lineout_scale(LST, doc)
            GroupUpgrader.lineout_scale(LST, doc)
            LightUpgrader.lineout_scale(LST, doc)
            MaterialUpgrader.lineout_scale(LST, doc)
            ObjectAttributeUpgrader.lineout_scale(LST, doc)
            UserDataUpgrader.lineout_scale(LST, doc)
            ToolpathUpgrader.lineout_scale(LST, doc)
            PlotUpgrader.lineout_scale(LST, doc)
            ExtentsUpgrader.lineout_scale(LST, doc)
            LicenseUpgrader.lineout_scale(LST, doc)

        End If
        ' 1 - 1 is 0, and Convert.ToBoolean(0) is False, so the function always returns False.
        Return Convert.ToBoolean(1 - 1)
    End Function


End Class
