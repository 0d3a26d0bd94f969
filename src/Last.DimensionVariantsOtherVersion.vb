' Reads dimension objects from a Rhino document by stored ids, then turns each measured value into
' text kept in fields of Last. There is one method per variant. Variants one to four gate linear
' readings on PrintDimension and angular readings on DistanceReference. One and two also gate a
' radial reading on PrintRadialDimension. Variant five reads four linear dimensions under its own
' flag. Results are written into class fields rather than returned, so the id fields must already
' name objects in the document passed as a.
Imports Rhino, Rhino.Geometry, Rhino.DocObjects

Partial Public Class Last

    Friend Function BuildDimensionsVariantOne(a As RhinoDoc)
        ' Settings are read from RhinoActiveDoc, while objects are looked up through ThisDoc(a),
        ' so the flags and the geometry can come from different documents.
        Dim printDimensions As Boolean = RhinoSettings(RhinoActiveDoc).PrintDimension = True
        Dim iSetting = RhinoSettings(RhinoActiveDoc)

        If printDimensions Then
            Try
                ' Both linear readings share one Try, so an exception while reading 1A also skips
                ' 1B. The empty Catch then leaves both value fields with whatever they held before
                ' the call.
                LinearDim1A = TryCast(ToRhinoObject(ThisDoc(a), LinearDim1AId).Geometry, LinearDimension)
                LinearValue1A = LengthText(DimensionValue(LinearDim1A))
                LinearDim1B = TryCast(ToRhinoObject(ThisDoc(a), LinearDim1BId).Geometry, LinearDimension)
                LinearValue1B = LengthText(DimensionValue(LinearDim1B))
            Catch ex As Exception
            End Try
        End If

        ' Angular readings depend on DistanceReference, not on PrintDimension, so they can be
        ' produced while linear ones are switched off.
        If RhinoSettings(RhinoActiveDoc).DistanceReference = True Then
            Try
                ' Each angle has its own Try, so a failure on 1A still lets 1B be read. On failure
                ' the text is reset to Nothing, so no angle text from an earlier call survives.
                AngularDim1A = TryCast(ToRhinoObject(ThisDoc(a), AngularDim1AId).Geometry, AngularDimension)
                ' Each angle passes its own scale field to AngleText: TextTagScaleB here and
                ' AngleTextScale1B for the second angle.
                AngularValue1A = AngleText(DimensionValue(AngularDim1A), TextTagScaleB)
            Catch ex As Exception
                AngularValue1A = Nothing
            End Try
            Try
                AngularDim1B = TryCast(ToRhinoObject(ThisDoc(a), AngularDim1BId).Geometry, AngularDimension)
                AngularValue1B = AngleText(DimensionValue(AngularDim1B), AngleTextScale1B)
            Catch ex As Exception
                AngularValue1B = Nothing
            End Try
        End If

        ' Only variants one and two read a radial dimension.
        If RhinoSettings(RhinoActiveDoc).PrintRadialDimension = True Then
            Try
                RadialDim1 = TryCast(ToRhinoObject(ThisDoc(a), RadialDim1Id).Geometry, RadialDimension)
                RadialValue1 = LengthText(DimensionValue(RadialDim1))
            Catch ex As Exception
            End Try
        End If
    End Function

    Friend Function BuildDimensionsVariantTwo(a As RhinoDoc)
        Dim printDimensions As Boolean = RhinoSettings(RhinoActiveDoc).PrintDimension = True
        Dim iSetting = RhinoSettings(RhinoActiveDoc)

        If printDimensions Then
            Try
                ' Same linear pattern as variant one, using the 2A and 2B ids and fields.
                LinearDim2A = TryCast(ToRhinoObject(ThisDoc(a), LinearDim2AId).Geometry, LinearDimension)
                LinearValue2A = LengthText(DimensionValue(LinearDim2A))
                LinearDim2B = TryCast(ToRhinoObject(ThisDoc(a), LinearDim2BId).Geometry, LinearDimension)
                LinearValue2B = LengthText(DimensionValue(LinearDim2B))
            Catch ex As Exception
            End Try
        End If

        If RhinoSettings(RhinoActiveDoc).DistanceReference = True Then
            Try
                ' Unlike variant one, both angles share a single Try with no reset. A failure on
                ' 2A leaves 2B unread, and both text fields keep their earlier values.
                AngularDim2A = TryCast(ToRhinoObject(ThisDoc(a), AngularDim2AId).Geometry, AngularDimension)
                AngularValue2A = AngleText(DimensionValue(AngularDim2A), TextTagScaleC)
                AngularDim2B = TryCast(ToRhinoObject(ThisDoc(a), AngularDim2BId).Geometry, AngularDimension)
                AngularValue2B = AngleText(DimensionValue(AngularDim2B), AngleTextScale2B)
            Catch ex As Exception
            End Try
        End If

        If RhinoSettings(RhinoActiveDoc).PrintRadialDimension = True Then
            Try
                RadialDim2 = TryCast(ToRhinoObject(ThisDoc(a), RadialDim2Id).Geometry, RadialDimension)
                RadialValue2 = LengthText(DimensionValue(RadialDim2))
            Catch ex As Exception
            End Try
        End If
    End Function

    Friend Function BuildDimensionsVariantThree(a As RhinoDoc)
        Dim printDimensions As Boolean = RhinoSettings(RhinoActiveDoc).PrintDimension = True
        Dim iSetting = RhinoSettings(RhinoActiveDoc)

        If printDimensions Then
            Try
                LinearDim3A = TryCast(ToRhinoObject(ThisDoc(a), LinearDim3AId).Geometry, LinearDimension)
                LinearValue3A = LengthText(DimensionValue(LinearDim3A))
                LinearDim3B = TryCast(ToRhinoObject(ThisDoc(a), LinearDim3BId).Geometry, LinearDimension)
                LinearValue3B = LengthText(DimensionValue(LinearDim3B))
            Catch ex As Exception
            End Try
        End If

        If RhinoSettings(RhinoActiveDoc).DistanceReference = True Then
            Try
                ' Variants three and four read a single angle, each with its own scale field, and
                ' no radial dimension.
                AngularDim3 = TryCast(ToRhinoObject(ThisDoc(a), AngularDim3Id).Geometry, AngularDimension)
                AngularValue3 = AngleText(DimensionValue(AngularDim3), TextTagScaleD)
            Catch ex As Exception
            End Try
        End If
    End Function

    Friend Function BuildDimensionsVariantFour(a As RhinoDoc)
        Dim printDimensions As Boolean = RhinoSettings(RhinoActiveDoc).PrintDimension = True
        Dim iSetting = RhinoSettings(RhinoActiveDoc)

        If printDimensions Then
            Try
                LinearDim4A = TryCast(ToRhinoObject(ThisDoc(a), LinearDim4AId).Geometry, LinearDimension)
                LinearValue4A = LengthText(DimensionValue(LinearDim4A))
                LinearDim4B = TryCast(ToRhinoObject(ThisDoc(a), LinearDim4BId).Geometry, LinearDimension)
                LinearValue4B = LengthText(DimensionValue(LinearDim4B))
            Catch ex As Exception
            End Try
        End If

        If RhinoSettings(RhinoActiveDoc).DistanceReference = True Then
            Try
                ' Same single-angle pattern as variant three, with TextTagScaleE as the scale.
                AngularDim4 = TryCast(ToRhinoObject(ThisDoc(a), AngularDim4Id).Geometry, AngularDimension)
                AngularValue4 = AngleText(DimensionValue(AngularDim4), TextTagScaleE)
            Catch ex As Exception
            End Try
        End If
    End Function

    Friend Function BuildDimensionsVariantFive(a As RhinoDoc)
        ' No settings are consulted here, only ShowDimensionsVariantFive. There is no Try, so any
        ' exception from a lookup or conversion goes to the caller, and the readings after it in
        ' this block are skipped.
        If ShowDimensionsVariantFive Then
            ' The four readings run in order A to D, each overwriting its dimension field before
            ' its value field.
            LinearDim5A = TryCast(ToRhinoObject(ThisDoc(a), LinearDim5AId).Geometry, LinearDimension)
            LinearValue5A = LengthText(DimensionValue(LinearDim5A))
            LinearDim5B = TryCast(ToRhinoObject(ThisDoc(a), LinearDim5BId).Geometry, LinearDimension)
            LinearValue5B = LengthText(DimensionValue(LinearDim5B))
            LinearDim5C = TryCast(ToRhinoObject(ThisDoc(a), LinearDim5CId).Geometry, LinearDimension)
            LinearValue5C = LengthText(DimensionValue(LinearDim5C))
            LinearDim5D = TryCast(ToRhinoObject(ThisDoc(a), LinearDim5DId).Geometry, LinearDimension)
            LinearValue5D = LengthText(DimensionValue(LinearDim5D))
        End If
    End Function

End Class
