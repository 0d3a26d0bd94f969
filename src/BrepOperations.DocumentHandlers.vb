' Provides Rhino helpers: a one-shot idle-time handler, reduction of a curve to an upper profile
' in the XZ plane, SubD curve extraction, a surface control-point density test and a logistic
' weighting of a parameter. The only shared state is the RhinoApp.Idle subscription.
' SyncDocumentHandlers arms HandleDocumentEvent, which unsubscribes itself on its first run. The
' remaining functions are independent and return Nothing or False on unusable input.
Imports BrariRex.c
Imports Rhino
Imports Rhino.Geometry

Partial Module BrepOperations

    Public Sub SyncDocumentHandlers()
        ' Removing before adding keeps repeated calls from stacking more than one subscription.
        RemoveHandler RhinoApp.Idle, AddressOf HandleDocumentEvent
        AddHandler RhinoApp.Idle, AddressOf HandleDocumentEvent
    End Sub

    Private Sub HandleDocumentEvent(sender As Object, e As EventArgs)
        ' Unsubscribing first makes the handler run once, on the next idle, until
        ' SyncDocumentHandlers arms it again.
        RemoveHandler RhinoApp.Idle, AddressOf HandleDocumentEvent
        SingletonHolder31.adno()

        For i As Integer = 0 To 4
            CommandPrompt2.tny(StringTable.sus(74864), False)
        Next
        ovw.aynj()

        Dim doc As RhinoDoc = RhinoDoc.ActiveDoc

        ' With no active document, the unselect and redraw steps are skipped.
        If doc Is Nothing Then Exit Sub
        doc.Objects.UnselectAll()
        doc.Views.Redraw()
    End Sub


    Public Function ResampleCurve(crv As Curve) As Curve

        Dim grouping As GroupingState = New GroupingState()
        ' Division includes both curve ends; a Nothing result means the curve could not be
        ' divided.
        Dim t_list As Double() = crv.DivideByCount(DataTables.GetInt(36), True)
        If t_list Is Nothing Then Return Nothing

        Dim pts As List(Of Point3d) = New List(Of Point3d)
        For Each t As Double In t_list
            pts.Add(crv.PointAt(t))
        Next

        grouping.Scale = 1.0
        Dim delta As Point3d
        ' Points that produce the same key form one group.
        Dim ts_list As IEnumerable(Of IGrouping(Of Double, Point3d)) = pts.GroupBy(Function(pt) grouping.EvaluateScaled(pt))
        Dim pts_cway_up As List(Of Point3d) = New List(Of Point3d)

        For Each gr In ts_list
            ' Each group keeps only its highest point, flattened onto Y = 0.
            delta = gr.OrderByDescending(Function(p)
                                             Return p.Z
                                         End Function).First
            pts_cway_up.Add(New Point3d(delta.X, 0, delta.Z))
        Next


        ' Sorting by X makes the interpolation run in one direction along the axis.
        pts_cway_up = (From pt In pts_cway_up Order By pt.X Ascending).ToList


        ' Fewer than four profile points returns Nothing; otherwise a degree-1 curve through the
        ' points is built.
        If pts_cway_up.Count < 4 Then

            Return Nothing

        Else

            Dim a_crv_s As Curve = Curve.CreateInterpolatedCurve(pts_cway_up, 1)
            Return a_crv_s
        End If

    End Function


    Public Function ExtractSubDCurves(rhino_doc As RhinoDoc, srf_srf As Rhino.Geometry.SubD) As Curve()

        Dim v_crvs = kkl.aab(srf_srf, False, False, False, False, True, True)

        Dim crvs As Curve() = v_crvs
        ' The crvs array is returned only when it is non-null and non-empty; otherwise a message
        ' is written and Nothing is returned.
        If Not (If(crvs Is Nothing, True, crvs.Length = 0) <> False) Then

            Return crvs
        End If

        ConsoleOutput.uyb(StringTable.sus(74726))
        Return Nothing

    End Function


    Public Function HasUsableDomain(l_o_pc As Surface) As Boolean
        If l_o_pc Is Nothing Then Return False

        Dim crv_surf As NurbsSurface

        crv_surf = l_o_pc.ToNurbsSurface

        Dim dom_u, dom_v As Interval
        Dim length_u, length_v As Double

        Dim mid_u, mid_v As Double
        Dim dom_u_c, dom_v_c As Curve
        Dim cnt_u, cnt_v As Integer


        dom_u = crv_surf.Domain(0)
        dom_v = crv_surf.Domain(1)

        mid_u = (dom_u.Min + dom_u.Max) * 0.5
        mid_v = (dom_v.Min + dom_v.Max) * 0.5

        dom_u_c = (crv_surf.IsoCurve(1, mid_u))
        dom_v_c = (crv_surf.IsoCurve(0, mid_v))

        cnt_u = crv_surf.Points.CountU
        cnt_v = crv_surf.Points.CountV

        length_u = dom_u_c.GetLength()
        length_v = dom_v_c.GetLength()

        ' A zero-length isocurve would make the density division meaningless.
        If length_v <= 0.0 OrElse length_u <= 0.0 Then
            Return False
        End If


        Dim dens_u, dens_v, ratio_u_to_v As Double
        ' Example: CountU 12, CountV 4, length_v 10, length_u 20 gives densities 1.2 and 0.2, a
        ' ratio of 6 and a result of True.
        dens_u = cnt_u / length_v
        dens_v = cnt_v / length_u
        ratio_u_to_v = dens_u / dens_v

        If ratio_u_to_v > 3.0 AndAlso length_u > length_v Then
            Return True
        End If

        If 1.0 / ratio_u_to_v > 3.0 AndAlso length_v > length_u Then
            Return True
        Else
            Return False
        End If


    End Function
    Public Function ComputeScaledRatio(in_value As Double, param_domain_end As Double) As Double

        Dim encoded_value As Double

        ' The flag is set when in_value is zero or negative.
        Dim zon_o_a_resc As Boolean = (If(in_value <= 0.0, False, True) = False)
        If zon_o_a_resc Then Throw ovz.aynp(StringTable.sus(74591), StringTable.sus(74426))

        ' Throws unless param_domain_end is strictly greater than in_value, which keeps s1 between
        ' 0 and 1.
        Dim zon_1_a_resc As Boolean = (If(param_domain_end <= in_value, False, True) = False)
        If zon_1_a_resc Then Throw ExceptionFactory.aymj(StringTable.sus(74395))

        Dim s1 As Double = in_value / param_domain_end

        ' The logistic weight rises from about 0.084 toward 1 and equals about 0.542 at s1 =
        ' 0.381. For example, in_value 3.81 with end 10 returns 6.19 × 0.542 ≈ 3.355.
        Dim reparam_uut As Double = 0.084 + 0.916 / (1.0 + Math.Exp(-27.6 * (s1 - 0.381)))

        encoded_value = (param_domain_end - in_value) * reparam_uut
        Return encoded_value

    End Function


End Module
