' Stand-in for System.Windows.Forms.DataVisualization.Charting (drawing): paints the chart with GDI+ - columns, bars, lines, splines, points, areas and pie, with the title, legend and palette colours.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Partial Public Class Chart

        ''' <summary>Colours handed in turn to series (or pie slices) that have no colour of their own.</summary>
        Private Function PaletteColors() As Color()
            Select Case Palette
                Case ChartColorPalette.Bright
                    Return {Color.Green, Color.Blue, Color.Purple, Color.Lime, Color.Fuchsia, Color.Teal, Color.Yellow, Color.Gray, Color.Aqua, Color.Navy}
                Case ChartColorPalette.Grayscale
                    Return {Color.FromArgb(64, 64, 64), Color.Gray, Color.DarkGray, Color.Silver, Color.FromArgb(90, 90, 90), Color.LightGray, Color.DimGray, Color.Gainsboro}
                Case ChartColorPalette.Excel
                    Return {Color.FromArgb(153, 153, 255), Color.FromArgb(153, 51, 102), Color.FromArgb(255, 255, 204), Color.FromArgb(204, 255, 255), Color.FromArgb(102, 0, 102), Color.FromArgb(255, 128, 128), Color.FromArgb(0, 102, 204), Color.FromArgb(204, 204, 255)}
                Case ChartColorPalette.Light
                    Return {Color.Thistle, Color.LightPink, Color.PeachPuff, Color.LemonChiffon, Color.LightBlue, Color.LightGreen, Color.Wheat, Color.Plum, Color.LightSteelBlue, Color.PaleTurquoise}
                Case ChartColorPalette.Pastel
                    Return {Color.SkyBlue, Color.LimeGreen, Color.MediumOrchid, Color.LightCoral, Color.SteelBlue, Color.YellowGreen, Color.Turquoise, Color.HotPink, Color.Khaki, Color.Tan}
                Case ChartColorPalette.EarthTones
                    Return {Color.DarkOrange, Color.DarkGoldenrod, Color.FromArgb(192, 64, 0), Color.OliveDrab, Color.Peru, Color.ForestGreen, Color.Chocolate, Color.Olive, Color.LightSeaGreen, Color.SandyBrown}
                Case ChartColorPalette.SemiTransparent
                    Return {Color.FromArgb(150, Color.Red), Color.FromArgb(150, Color.Green), Color.FromArgb(150, Color.Blue), Color.FromArgb(150, Color.Gold), Color.FromArgb(150, Color.Fuchsia), Color.FromArgb(150, Color.Aqua)}
                Case ChartColorPalette.Berry
                    Return {Color.BlueViolet, Color.MediumOrchid, Color.RoyalBlue, Color.MediumVioletRed, Color.Blue, Color.Orchid, Color.MediumSlateBlue, Color.DarkMagenta, Color.MediumBlue, Color.Purple}
                Case ChartColorPalette.Chocolate
                    Return {Color.Sienna, Color.Chocolate, Color.DarkRed, Color.Peru, Color.Brown, Color.SandyBrown, Color.SaddleBrown, Color.FromArgb(192, 64, 0), Color.Firebrick, Color.RosyBrown}
                Case ChartColorPalette.Fire
                    Return {Color.Gold, Color.Red, Color.DeepPink, Color.Firebrick, Color.DarkOrange, Color.Magenta, Color.GreenYellow, Color.Crimson, Color.Orange, Color.MediumVioletRed}
                Case ChartColorPalette.SeaGreen
                    Return {Color.SeaGreen, Color.MediumAquamarine, Color.SteelBlue, Color.DarkCyan, Color.CadetBlue, Color.MediumSeaGreen, Color.MediumTurquoise, Color.LightSteelBlue, Color.DarkSeaGreen, Color.SkyBlue}
                Case Else
                    Return {Color.CornflowerBlue, Color.SandyBrown, Color.IndianRed, Color.MediumSeaGreen, Color.MediumPurple, Color.SkyBlue, Color.Gold, Color.DarkGray, Color.Salmon, Color.SteelBlue}
            End Select
        End Function

        Private Function SeriesColor(ByVal index As Integer) As Color
            If Series(index).Color <> Color.Empty Then Return Series(index).Color
            Dim p As Color() = PaletteColors()
            Return p(index Mod p.Length)
        End Function

        Private Shared Function IsPie(ByVal t As SeriesChartType) As Boolean
            Return t = SeriesChartType.Pie
        End Function

        Private Shared Function IsBarLike(ByVal t As SeriesChartType) As Boolean
            Return t = SeriesChartType.Column OrElse t = SeriesChartType.RangeColumn OrElse t = SeriesChartType.BoxPlot OrElse
                   t = SeriesChartType.Bar OrElse t = SeriesChartType.RangeBar
        End Function

        Private Shared Function RoundRect(ByVal r As RectangleF, ByVal rad As Single) As GraphicsPath
            Dim p As New GraphicsPath
            p.AddArc(r.X, r.Y, rad * 2, rad * 2, 180, 90)
            p.AddArc(r.Right - rad * 2, r.Y, rad * 2, rad * 2, 270, 90)
            p.AddArc(r.Right - rad * 2, r.Bottom - rad * 2, rad * 2, rad * 2, 0, 90)
            p.AddArc(r.X, r.Bottom - rad * 2, rad * 2, rad * 2, 90, 90)
            p.CloseFigure()
            Return p
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim c As New RectangleF(0, 0, Width - 1, Height - 1)

            ' Frame: the emboss skin is a rounded panel with a shadow on the parent's colour.
            Dim framePath As GraphicsPath
            If BorderSkin.SkinStyle = BorderSkinStyle.Emboss Then
                g.Clear(If(Parent Is Nothing, SystemColors.Control, Parent.BackColor))
                c = New RectangleF(3, 3, Width - 11, Height - 11)
                Using shadow As GraphicsPath = RoundRect(New RectangleF(c.X + 4, c.Y + 4, c.Width, c.Height), 10), sb As New SolidBrush(Color.FromArgb(80, Color.Black))
                    g.FillPath(sb, shadow)
                End Using
                framePath = RoundRect(c, 10)
                Using b As New SolidBrush(BackColor)
                    g.FillPath(b, framePath)
                End Using
            Else
                framePath = New GraphicsPath
                framePath.AddRectangle(c)
            End If
            If BorderlineDashStyle <> ChartDashStyle.NotSet AndAlso BorderWidth > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    Select Case BorderlineDashStyle
                        Case ChartDashStyle.Dash : p.DashStyle = DashStyle.Dash
                        Case ChartDashStyle.Dot : p.DashStyle = DashStyle.Dot
                        Case ChartDashStyle.DashDot : p.DashStyle = DashStyle.DashDot
                        Case ChartDashStyle.DashDotDot : p.DashStyle = DashStyle.DashDotDot
                    End Select
                    g.DrawPath(p, framePath)
                End Using
            End If
            framePath.Dispose()
            c.Inflate(-8, -6)

            Using fore As New SolidBrush(ForeColor)
                ' Titles, stacked at the top.
                For Each t As Title In Titles
                    If t.Visible AndAlso t.Text <> "" Then
                        Using f As New Font(Font.FontFamily, Font.Size + 3, FontStyle.Bold)
                            Dim h As Single = g.MeasureString(t.Text, f, CInt(c.Width)).Height
                            Using sf As New StringFormat With {.Alignment = StringAlignment.Center}
                                g.DrawString(t.Text, f, fore, New RectangleF(c.X, c.Y, c.Width, h), sf)
                            End Using
                            c.Y += h + 2
                            c.Height -= h + 2
                        End Using
                    End If
                Next
                If ChartAreas.Count = 0 OrElse Series.Count = 0 Then Return

                ' Legend on the right: the points of a pie, otherwise one entry per series.
                Dim items As New List(Of KeyValuePair(Of String, Color))
                ' Legends.Count only switches the legend on: entries are always stacked down the
                ' right edge in the chart font, whatever docking, alignment or font the real
                ' Legend is given.
                If Legends.Count > 0 Then
                    For i As Integer = 0 To Series.Count - 1
                        If Series(i).IsVisibleInLegend Then
                            If IsPie(Series(i).ChartType) Then
                                Dim pc As Color() = PaletteColors()
                                For j As Integer = 0 To Series(i).Points.Count - 1
                                    items.Add(New KeyValuePair(Of String, Color)(Split(Series(i).Points(j).AxisLabel, vbCr)(0), pc(j Mod pc.Length)))
                                Next
                            Else
                                items.Add(New KeyValuePair(Of String, Color)(Series(i).Name, SeriesColor(i)))
                            End If
                        End If
                    Next
                End If
                If items.Count > 0 Then
                    Dim lw As Single = 0
                    For Each it In items
                        lw = Math.Max(lw, g.MeasureString(it.Key, Font).Width)
                    Next
                    lw = Math.Min(lw + 20, c.Width / 3)
                    Dim rowH As Single = Font.Height + 3
                    Dim y As Single = c.Y + (c.Height - rowH * items.Count) / 2
                    For Each it In items
                        Using b As New SolidBrush(it.Value)
                            g.FillRectangle(b, c.Right - lw, y + 2, 12, rowH - 6)
                        End Using
                        g.DrawString(it.Key, Font, fore, New RectangleF(c.Right - lw + 16, y, lw - 16, rowH))
                        y += rowH
                    Next
                    c.Width -= lw + 6
                End If

                ' Only the first chart area is laid out, across the whole inner rectangle, and
                ' once any series is a pie, the first pie series is drawn alone. The real Chart
                ' gives each chart area its own region and draws every series in the area it
                ' names.
                Dim area As ChartArea = ChartAreas(0)
                Dim pieSeries As Series = Nothing
                For Each s As Series In Series
                    If IsPie(s.ChartType) Then pieSeries = s : Exit For
                Next
                If pieSeries IsNot Nothing Then
                    DrawPie(g, pieSeries, c, area.Area3DStyle.Enable3D)
                Else
                    DrawAxes(g, fore, area, c)
                End If
            End Using
        End Sub

        Private Sub DrawPie(ByVal g As Graphics, ByVal s As Series, ByVal c As RectangleF, ByVal threeD As Boolean)
            Dim total As Double = 0
            For Each p As DataPoint In s.Points
                If p.YValue > 0 Then total += p.YValue
            Next
            If total <= 0 Then Return
            Dim d As Single = Math.Min(c.Width, c.Height) * 0.9F
            Dim h As Single = If(threeD, d * 0.6F, d)
            Dim depth As Single = If(threeD, d * 0.08F, 0)
            Dim r As New RectangleF(c.X + (c.Width - d) / 2, c.Y + (c.Height - h - depth) / 2, d, h)
            ' Slices always take palette colours by point index, while the real chart uses a
            ' point's own colour when one is set.
            Dim pc As Color() = PaletteColors()
            ' The 3D side: the slices drawn darker, shifted down a pixel at a time.
            For k As Integer = CInt(depth) To 1 Step -1
                Dim a0 As Single = -90
                For j As Integer = 0 To s.Points.Count - 1
                    If s.Points(j).YValue <= 0 Then Continue For
                    Dim sweep As Single = CSng(s.Points(j).YValue / total * 360)
                    Using b As New SolidBrush(ControlPaint.Dark(pc(j Mod pc.Length)))
                        g.FillPie(b, r.X, r.Y + k, r.Width, r.Height, a0, sweep)
                    End Using
                    a0 += sweep
                Next
            Next
            Dim start As Single = -90
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}, lb As New SolidBrush(s.LabelForeColor)
                For j As Integer = 0 To s.Points.Count - 1
                    If s.Points(j).YValue <= 0 Then Continue For
                    Dim sweep As Single = CSng(s.Points(j).YValue / total * 360)
                    Using b As New SolidBrush(pc(j Mod pc.Length))
                        g.FillPie(b, r.X, r.Y, r.Width, r.Height, start, sweep)
                    End Using
                    g.DrawPie(Pens.White, r.X, r.Y, r.Width, r.Height, start, sweep)
                    ' Any PieLabelStyle other than Disabled, Outside included, puts the axis label
                    ' inside the slice; the real chart draws Outside labels beyond the pie.
                    If s("PieLabelStyle") <> "Disabled" Then
                        Dim mid As Double = (start + sweep / 2) * Math.PI / 180
                        Dim lx As Single = CSng(r.X + r.Width / 2 + Math.Cos(mid) * r.Width * 0.32)
                        Dim ly As Single = CSng(r.Y + r.Height / 2 + Math.Sin(mid) * r.Height * 0.32)
                        Dim sz As SizeF = g.MeasureString(s.Points(j).AxisLabel, s.Font)
                        g.DrawString(s.Points(j).AxisLabel, s.Font, lb, New RectangleF(lx - sz.Width / 2 - 2, ly - sz.Height / 2, sz.Width + 4, sz.Height), sf)
                    End If
                    start += sweep
                Next
            End Using
        End Sub

        ''' <summary>Column, bar, line, spline, point and area series against a category axis and a value axis.</summary>
        Private Sub DrawAxes(ByVal g As Graphics, ByVal fore As Brush, ByVal area As ChartArea, ByVal c As RectangleF)
            Dim n As Integer = 0, labels As DataPointCollection = Nothing
            Dim lo As Double = 0, hi As Double = 0
            Dim horiz As Boolean = False, bars As Integer = 0
            For Each s As Series In Series
                If s.Points.Count > n Then n = s.Points.Count : labels = s.Points
                For Each p As DataPoint In s.Points
                    lo = Math.Min(lo, p.YValue)
                    hi = Math.Max(hi, p.YValue)
                Next
                If s.ChartType = SeriesChartType.Bar OrElse s.ChartType = SeriesChartType.RangeBar Then horiz = True
                If IsBarLike(s.ChartType) Then bars += 1
            Next
            ' The value range is taken from the data alone and rounded out to whole steps, so the
            ' axis Minimum, Maximum and Interval that the real Axis honours have no effect here.
            If hi = lo Then hi = lo + 1
            ' Value axis: about five steps of 1, 2 or 5 times a power of ten.
            Dim raw As Double = (hi - lo) / 5
            Dim mag As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim f As Double = raw / mag
            Dim stp As Double = If(f <= 1, 1, If(f <= 2, 2, If(f <= 5, 5, 10))) * mag
            lo = Math.Floor(lo / stp) * stp
            hi = Math.Ceiling(hi / stp) * stp

            Dim valW As Single = 0, catW As Single = 0
            Dim v As Double = lo
            Do While v <= hi + stp / 2
                ' Value labels always use the format #,##0.##, not the axis LabelStyle.Format that
                ' the real chart applies.
                valW = Math.Max(valW, g.MeasureString(v.ToString("#,##0.##"), Font).Width)
                v += stp
            Loop
            For i As Integer = 0 To n - 1
                catW = Math.Max(catW, g.MeasureString(labels(i).AxisLabel, Font).Width)
            Next
            Dim fh As Single = Font.Height
            Dim titleH As Single = If(area.AxisY.Title <> "", fh + 2, 0)
            Dim rotated As Boolean = area.AxisX.LabelStyle.Angle <> 0
            Dim plot As RectangleF
            If horiz Then
                catW = Math.Min(catW, c.Width / 3)
                plot = New RectangleF(c.X + catW + 6, c.Y + 4, c.Width - catW - 6 - valW / 2, c.Height - 4 - fh - 4 - titleH)
            Else
                Dim catH As Single = If(rotated, Math.Min(catW, c.Height / 3), fh)
                plot = New RectangleF(c.X + titleH + valW + 6, c.Y + 4, c.Width - titleH - valW - 6 - 6, c.Height - 4 - catH - 6)
            End If
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            If area.BackColor <> Color.Empty Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If

            ' Points are placed by their index in the series, one slot each, so X values play no
            ' part; the real chart positions points by X value unless they are indexed.
            Dim slot As Single = If(horiz, plot.Height, plot.Width) / Math.Max(n, 1)
            Dim catPos = Function(i As Double) As Single
                             Return If(horiz, CSng(plot.Bottom - (i + 0.5) * slot), CSng(plot.X + (i + 0.5) * slot))
                         End Function
            Dim valPos = Function(y As Double) As Single
                             Dim t As Double = (Math.Min(Math.Max(y, lo), hi) - lo) / (hi - lo)
                             Return If(horiz, CSng(plot.X + t * plot.Width), CSng(plot.Bottom - t * plot.Height))
                         End Function
            Dim pt = Function(i As Integer, y As Double) As PointF
                         Return If(horiz, New PointF(valPos(y), catPos(i)), New PointF(catPos(i), valPos(y)))
                     End Function

            ' Grid lines, ticks and labels.
            Using sfC As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center},
                  sfR As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                v = lo
                Do While v <= hi + stp / 2
                    Dim q As Single = valPos(v)
                    If horiz Then
                        If area.AxisY.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, q, plot.Y, q, plot.Bottom)
                        g.DrawString(v.ToString("#,##0.##"), Font, fore, q, plot.Bottom + 3 + fh / 2, sfC)
                    Else
                        If area.AxisY.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, plot.X, q, plot.Right, q)
                        g.DrawString(v.ToString("#,##0.##"), Font, fore, plot.X - 3, q, sfR)
                    End If
                    v += stp
                Loop
                For i As Integer = 0 To n - 1
                    Dim q As Single = catPos(i)
                    If horiz Then
                        If area.AxisX.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, plot.X, q, plot.Right, q)
                        g.DrawString(labels(i).AxisLabel, Font, fore, New RectangleF(c.X, q - fh / 2, catW, fh), sfR)
                    Else
                        If area.AxisX.MajorGrid.Enabled Then g.DrawLine(Pens.LightGray, q, plot.Y, q, plot.Bottom)
                        If rotated Then
                            Dim st As GraphicsState = g.Save()
                            g.TranslateTransform(q, plot.Bottom + 4)
                            g.RotateTransform(area.AxisX.LabelStyle.Angle)
                            g.DrawString(labels(i).AxisLabel, Font, fore, 0, 0, sfR)
                            g.Restore(st)
                        Else
                            g.DrawString(labels(i).AxisLabel, Font, fore, q, plot.Bottom + 3 + fh / 2, sfC)
                        End If
                    End If
                Next
                If titleH > 0 Then
                    If horiz Then
                        g.DrawString(area.AxisY.Title, Font, fore, plot.X + plot.Width / 2, c.Bottom - fh / 2, sfC)
                    Else
                        Dim st As GraphicsState = g.Save()
                        g.TranslateTransform(c.X + fh / 2, plot.Y + plot.Height / 2)
                        g.RotateTransform(-90)
                        g.DrawString(area.AxisY.Title, Font, fore, 0, 0, sfC)
                        g.Restore(st)
                    End If
                End If
            End Using
            g.DrawLine(Pens.Gray, plot.X, plot.Y, plot.X, plot.Bottom)
            g.DrawLine(Pens.Gray, plot.X, plot.Bottom, plot.Right, plot.Bottom)

            ' The series. Column-like series share each category's slot side by side.
            Dim threeD As Boolean = area.Area3DStyle.Enable3D
            Dim barIndex As Integer = 0
            For k As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(k)
                If s.Points.Count = 0 Then Continue For
                Dim col As Color = SeriesColor(k)
                Dim pts(s.Points.Count - 1) As PointF
                For i As Integer = 0 To s.Points.Count - 1
                    pts(i) = pt(i, s.Points(i).YValue)
                Next
                Using b As New SolidBrush(col), edge As New Pen(ControlPaint.Dark(col), If(threeD, 3, 2))
                    Select Case s.ChartType
                        Case SeriesChartType.Line, SeriesChartType.FastLine, SeriesChartType.Spline
                            edge.Color = col
                            If pts.Length = 1 Then
                                g.FillEllipse(b, pts(0).X - 3, pts(0).Y - 3, 6, 6)
                            ElseIf s.ChartType = SeriesChartType.Spline Then
                                g.DrawCurve(edge, pts, 0.5F)
                            Else
                                g.DrawLines(edge, pts)
                            End If
                        Case SeriesChartType.Point, SeriesChartType.FastPoint
                            For Each p As PointF In pts
                                g.FillEllipse(b, p.X - 4, p.Y - 4, 8, 8)
                            Next
                        ' Range and SplineRange are filled from their first Y value down to zero,
                        ' like plain areas, while the real chart fills the band between a point's
                        ' two Y values.
                        Case SeriesChartType.Area, SeriesChartType.Range, SeriesChartType.SplineArea, SeriesChartType.SplineRange
                            Using path As New GraphicsPath, fill As New SolidBrush(Color.FromArgb(Math.Min(col.A, CByte(210)), col))
                                If pts.Length = 1 Then
                                    path.AddLine(pts(0), pts(0))
                                ElseIf s.ChartType = SeriesChartType.SplineArea OrElse s.ChartType = SeriesChartType.SplineRange Then
                                    path.AddCurve(pts, 0.5F)
                                Else
                                    path.AddLines(pts)
                                End If
                                path.AddLine(pts(pts.Length - 1), pt(pts.Length - 1, 0))
                                path.AddLine(pt(pts.Length - 1, 0), pt(0, 0))
                                path.CloseFigure()
                                g.FillPath(fill, path)
                                edge.Width = 1
                                g.DrawPath(edge, path)
                            End Using
                        Case Else
                            ' Column, Bar and the range and box types, drawn as plain columns or bars.
                            Dim gw As Single = slot * 0.8F, bw As Single = gw / Math.Max(bars, 1)
                            ' The 3D look is a fixed darker offset of at most 10 pixels, whereas
                            ' the real chart projects the columns using the Area3DStyle rotation
                            ' and inclination.
                            Dim depth As Single = If(threeD, Math.Min(bw * 0.4F, 10), 0)
                            edge.Width = 1
                            For i As Integer = 0 To pts.Length - 1
                                Dim c0 As Single = catPos(i) - gw / 2 + barIndex * bw
                                Dim v0 As Single = valPos(0), v1 As Single = valPos(s.Points(i).YValue)
                                Dim rc As RectangleF = If(horiz, New RectangleF(Math.Min(v0, v1), c0, Math.Abs(v1 - v0), bw),
                                                                  New RectangleF(c0, Math.Min(v0, v1), bw, Math.Abs(v1 - v0)))
                                If depth > 0 Then
                                    Using db As New SolidBrush(ControlPaint.Dark(col))
                                        g.FillRectangle(db, rc.X + depth, rc.Y - depth, rc.Width, rc.Height)
                                        g.FillPolygon(db, {New PointF(rc.X, rc.Y), New PointF(rc.X + depth, rc.Y - depth), New PointF(rc.Right + depth, rc.Y - depth), New PointF(rc.Right, rc.Y)})
                                        g.FillPolygon(db, {New PointF(rc.Right, rc.Y), New PointF(rc.Right + depth, rc.Y - depth), New PointF(rc.Right + depth, rc.Bottom - depth), New PointF(rc.Right, rc.Bottom)})
                                    End Using
                                End If
                                g.FillRectangle(b, rc)
                                g.DrawRectangle(edge, rc.X, rc.Y, rc.Width, rc.Height)
                            Next
                            barIndex += 1
                    End Select
                End Using
            Next
        End Sub

    End Class

End Namespace
