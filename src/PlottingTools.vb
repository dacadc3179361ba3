' Helpers that turn several data shapes (two-dimensional Double arrays, lists of Double rows,
' resistance point lists and ResistanceFunction objects) into ZedGraph point lists and add styled
' LineItem curves to a control's GraphPane. Most plotting routines finish with AxisChange and then
' Invalidate, so the scales fit the new data before the repaint. Several of them first remove an
' existing curve with the same label, so plotting again replaces that curve rather than adding a
' second one. initializeGraph or initializeAnchorGraph set titles, axis visibility and fills, and
' FindNearestCurve maps a mouse location to the closest visible curve. Option Compare Text makes
' every string comparison here case-insensitive, including the label matches.
Option Compare Text

Imports ZedGraph
Imports System.Math
Imports System.Drawing.Drawing2D
Imports TalsaRia.clsResistanceCurve

Module PlottingTools

    ''' <summary>
    ''' Plots num_rows rows of a two-dimensional array, using column x for X and column y for Y, as
    ''' a red curve with circle symbols. Any earlier curve with the same label is replaced. num_rows
    ''' is a count, so rows 0 to num_rows − 1 are read.
    ''' </summary>
    Public Sub plotDotData(graph As ZedGraph.ZedGraphControl, data(,) As Double, curve_title As String, x As Integer, num_rows As Integer, y As Integer, fill_curve As Boolean)

        Dim curve_exists As Boolean = False

        ' Because of Option Compare Text, labels that differ only in letter case count as a match.
        For Each item As CurveItem In graph.GraphPane.CurveList
            If item.Label.Text = curve_title Then curve_exists = True
        Next

        ' The string indexer returns a single curve, so only one matching curve is removed per
        ' call.
        If curve_exists Then graph.GraphPane.CurveList.Remove(graph.GraphPane.CurveList(curve_title))

        Dim list As New PointPairList

        Dim string_box As String

        For i As Integer = 0 To num_rows - 1

            ' This matches "Yield points" in any letter case, and only a curve with that title
            ' gets tooltip text on its points.
            If curve_title = "Yield points" Then
                string_box = "Yield Points" & vbCrLf
                string_box = string_box & "δi:=" & data(i, x).ToString("n1") & " mm" & vbCrLf
                string_box = string_box & "Ri:=" & data(i, y).ToString("n1") & " kN" & vbCrLf

                ' The third argument is stored as the point's Tag, and ZedGraph can show that text
                ' as the point's tooltip.
                list.Add(data(i, x), data(i, y), string_box)

            Else
                list.Add(data(i, x), data(i, y))
            End If


        Next

        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, Drawing.Color.Red, SymbolType.Circle)
        myCurve.Line.IsAntiAlias = True

        ' Fills the area under the line with a gradient from white to red at a 45° angle.
        If fill_curve Then myCurve.Line.Fill = New Fill(Color.White, Color.Red, 45.0F)

        myCurve.Symbol.Fill = New Fill(Color.Black)
        myCurve.Symbol.Size = 10


        ' AxisChange recomputes the scale ranges from the current curves, and Invalidate then
        ' repaints with those ranges.
        graph.AxisChange()
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Adds a red line for resistance R against displacement δ, with a tooltip on every point. No
    ''' earlier curve is removed, so each call adds another curve. The Y axis is drawn in black.
    ''' </summary>
    Public Sub plotData(graph As ZedGraph.ZedGraphControl, data As List(Of clsResistanceCurve.ResistancePoint), Title As String)


        If data Is Nothing Then Exit Sub

        Dim list As New PointPairList()
        Dim strb As String

        For i As Integer = 0 To data.Count - 1
            strb = "Window Resistance" & vbCrLf
            strb += "δi:=" & data(i).δ.ToString("n1") & " mm" & vbCrLf
            strb += "Ri:=" & data(i).R.ToString("n1") & " kN" & vbCrLf
            list.Add(data(i).δ, data(i).R, strb)
        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        ' Using SymbolType.None draws only the line. The tooltip tags are still stored on the
        ' points.
        Dim myCurve As LineItem = myPane.AddCurve(Title, list, Drawing.Color.Red, SymbolType.None)
        myCurve.Line.Width = 2
        myCurve.Line.IsAntiAlias = True

        myPane.YAxis.Color = Drawing.Color.Black
        myPane.YAxis.Scale.FontSpec.FontColor = Drawing.Color.Black
        myPane.YAxis.Title.FontSpec.FontColor = Drawing.Color.Black

        graph.AxisChange()
        graph.Invalidate()
    End Sub
    ''' <summary>
    ''' Same curve and tooltips as the resistance-point plotData, but it also stores tag on the
    ''' curve and leaves the axis colours alone. data must not be Nothing, because data.Count is
    ''' read without a check.
    ''' </summary>
    Public Sub plotResistanceCurve(graph As ZedGraph.ZedGraphControl, data As List(Of clsResistanceCurve.ResistancePoint), tag As String, curve_Y1_title As String)
        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane
        Dim strb As String

        Dim list1 As New PointPairList()

        For i As Integer = 0 To data.Count - 1
            strb = "Window Resistance" & vbCrLf
            strb += "δi:=" & data(i).δ.ToString("n1") & " mm" & vbCrLf
            strb += "Ri:=" & data(i).R.ToString("n1") & " kN" & vbCrLf

            list1.Add(data(i).δ, data(i).R, strb)

        Next


        Dim myCurve As LineItem = myPane.AddCurve(curve_Y1_title, list1, Drawing.Color.Red, SymbolType.None)
        myCurve.Line.Color = Drawing.Color.Red
        myCurve.Line.Width = 2
        myCurve.Line.IsAntiAlias = True
        ' Stores the caller's tag on the curve item, which gives callers a second way to identify
        ' it besides its label.
        myCurve.Tag = tag

        graph.AxisChange()
        graph.Invalidate()
    End Sub
    ''' <summary>
    ''' Plots R on the left Y axis (red, solid line) and kLM on the Y2 axis (blue, dashed line)
    ''' against the same δ values. The points carry no tooltips.
    ''' </summary>
    Public Sub plotResistanceCurve(graph As ZedGraph.ZedGraphControl, data As List(Of clsResistanceCurve.ResistancePoint), tag As String, curve_Y1_title As String, curve_Y2_title As String)
        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim list1 As New PointPairList()
        Dim list2 As New PointPairList()

        For i As Integer = 0 To data.Count - 1

            list1.Add(data(i).δ, data(i).R)
            ' Both lists take δ from the same row, so point i of each curve shares its X value.
            list2.Add(data(i).δ, data(i).kLM)
        Next


        Dim myCurve As LineItem = myPane.AddCurve(curve_Y1_title, list1, Drawing.Color.Red, SymbolType.None)
        myCurve.Line.Color = Drawing.Color.Red
        myCurve.Line.Width = 2

        Dim myCurveLM As LineItem = myPane.AddCurve(curve_Y2_title, list2, Drawing.Color.Blue, SymbolType.Circle)
        ' Makes the circles very small, so the dashed line is what stands out.
        myCurveLM.Symbol.Size = 0.5
        myCurveLM.Line.Width = 2
        myCurveLM.Line.Style = Drawing2D.DashStyle.Dash
        myCurveLM.Line.Color = Drawing.Color.Blue
        myCurveLM.Symbol.Fill = New Fill(Drawing.Color.White)
        myCurveLM.Line.IsAntiAlias = True
        ' Places this curve on Y2. The Y2 axis only shows if initializeGraph was given a Y2 title,
        ' because initializeGraph sets Y2Axis.IsVisible.
        myCurveLM.IsY2Axis = True


        ' Each axis is coloured to match its curve, so the reader can tell which scale belongs to
        ' which line.
        myPane.YAxis.Color = Drawing.Color.Red
        myPane.YAxis.Scale.FontSpec.FontColor = Drawing.Color.Red
        myPane.YAxis.Title.FontSpec.FontColor = Drawing.Color.Red

        myPane.Y2Axis.Color = Drawing.Color.Blue
        myPane.Y2Axis.Scale.FontSpec.FontColor = Drawing.Color.Blue
        myPane.Y2Axis.Title.FontSpec.FontColor = Drawing.Color.Blue

        ' The tag is set only on the kLM curve, not on the R curve.
        myCurveLM.Tag = tag

        graph.AxisChange()
        graph.Invalidate()
    End Sub
    ''' <summary>
    ''' Sets the pane, X axis and Y axis titles and the gradient backgrounds. Call it before
    ''' plotting, because the plotting routines never change Y2 visibility.
    ''' </summary>
    Public Sub initializeGraph(graph As ZedGraph.ZedGraphControl, x_axis_title As String, y_axis1_title As String, title As String, Optional y_axis2_title As String = "")
        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        ' Set the Titles
        myPane.Title.Text = title
        myPane.XAxis.Title.Text = x_axis_title
        myPane.YAxis.Title.Text = y_axis1_title
        ' With the default title left blank, Y2 is hidden. Any other text shows the Y2 axis with
        ' that title.
        If y_axis2_title <> "" Then
            myPane.Y2Axis.Title.Text = y_axis2_title
            myPane.Y2Axis.IsVisible = True
        Else
            myPane.Y2Axis.IsVisible = False
        End If

        ' The chart area gets a white to light-yellow gradient, and the whole pane gets a white to
        ' pale-blue gradient, both at 45°.
        myPane.Chart.Fill = New Fill(Color.White, Color.LightGoldenrodYellow, 45.0F)
        myPane.Fill = New Fill(Color.White, Color.FromArgb(220, 220, 255), 45.0F)
        graph.AxisChange()
        graph.Invalidate()

    End Sub
    ''' <summary>
    ''' Prepares a bare pane with only a title and a black border: no legend, no axes and a
    ''' transparent chart area.
    ''' </summary>
    Public Sub initializeAnchorGraph(graph As ZedGraph.ZedGraphControl, title As String)
        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane
        myPane.Legend.IsVisible = False

        ' Set the Titles
        myPane.Title.Text = title
        myPane.XAxis.IsVisible = False
        myPane.YAxis.IsVisible = False

        myPane.Chart.Fill = New Fill(Color.Transparent)
        myPane.Border.Color = Color.Black
        ' The bottom, left and right margins are set to 1, and the top margin keeps its value.
        Dim mrge As New Margin
        With mrge
            .Bottom = 1.0F
            .Left = 1.0F
            .Right = 1.0F
        End With
        graph.GraphPane.Margin = mrge
        myPane.Chart.Border.Color = Color.Transparent
        myPane.Fill = New Fill(Color.White)
        graph.AxisChange()
        graph.Invalidate()

    End Sub
    ''' <summary>
    ''' Plots rows of a list of Double arrays, using element x of each row for X and element y for
    ''' Y, with a caller-chosen colour, width and dash style. It can thin large inputs and add
    ''' tooltips. Existing curves with the same label are kept.
    ''' </summary>
    Public Sub plotData(graph As ZedGraph.ZedGraphControl, data As List(Of Double()), curve_title As String, x As Integer, y As Integer, fill_curve As Boolean, line_color As Color, line_width As Integer, line_style As Drawing2D.DashStyle, Optional limit_data_pts As Boolean = False, Optional tooltip As Boolean = False, Optional x_label As String = "", Optional y_label As String = "", Optional hide_legend_label As Boolean = False)


        Dim list As New PointPairList()

        Dim GetEvery As Integer

        ' Integer division sets the step. For 2500 rows the step is 2, so indices 0, 2, …, 2498
        ' give 1250 points and row 2499 is skipped. With 1999 rows the step is 1 and every row is
        ' kept, so the result is not a hard cap of 1000.
        If limit_data_pts And data.Count > 1000 Then
            GetEvery = data.Count \ 1000
        Else
            GetEvery = 1
        End If

        Dim string_box As String

        For i As Integer = 0 To data.Count - 1 Step GetEvery


            If tooltip Then
                string_box = curve_title & vbCrLf
                ' x_label and y_label are prefixed directly to the values, which are formatted to
                ' two decimals.
                string_box += x_label & data(i)(x).ToString("n2") & vbCrLf
                string_box += y_label & data(i)(y).ToString("n2") & vbCrLf
                list.Add(data(i)(x), data(i)(y), string_box)
            Else
                list.Add(data(i)(x), data(i)(y))
            End If

        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, line_color, SymbolType.None)
        ' Hides only the legend entry. The curve is still drawn.
        If hide_legend_label Then myCurve.Label.IsVisible = False
        myCurve.Line.IsAntiAlias = True
        myCurve.Line.Width = line_width
        myCurve.Line.Style = line_style
        myCurve.Line.Color = line_color
        If fill_curve Then myCurve.Line.Fill = New Fill(Color.White, Color.Red, 45.0F)

        ' Rescale the axis
        graph.AxisChange()

        ' Redraw the graph
        graph.Invalidate()

    End Sub
    ''' <summary>
    ''' Plots every row of a two-dimensional array as a blue curve with white-filled circles,
    ''' replacing any curve with the same label. Optionally the curve goes on Y2, and optionally
    ''' each point gets a tooltip.
    ''' </summary>
    Public Sub plotData(graph As ZedGraph.ZedGraphControl, data(,) As Double, curve_title As String, x As Integer, y As Integer, fill_curve As Boolean, Optional Y2_axis As Boolean = False, Optional tooltip As Boolean = False, Optional x_label As String = "", Optional y_label As String = "")

        If data Is Nothing Then Exit Sub

        Dim curve_exists As Boolean = False
        ' GetUpperBound returns the last row index, not the row count. The loop below runs to it
        ' inclusive, so all rows are read. An array with zero rows gives −1, and an empty curve is
        ' added.
        Dim num_rows As Integer = data.GetUpperBound(0)

        For Each item As CurveItem In graph.GraphPane.CurveList
            If item.Label.Text = curve_title Then curve_exists = True
        Next

        If curve_exists Then graph.GraphPane.CurveList.Remove(graph.GraphPane.CurveList(curve_title))

        Dim list As New PointPairList

        Dim string_box As String

        For i As Integer = 0 To num_rows

            If tooltip Then
                string_box = curve_title & vbCrLf
                string_box += x_label & data(i, x).ToString("n1") & vbCrLf
                string_box += y_label & data(i, y).ToString("n1") & vbCrLf
                list.Add(data(i, x), data(i, y), string_box)
            Else
                list.Add(data(i, x), data(i, y))
            End If


        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, Drawing.Color.Blue, SymbolType.Circle)
        myCurve.Line.IsAntiAlias = True
        If fill_curve Then
            myCurve.Line.Fill = New Fill(Color.White, Color.LightBlue, 45.0F)
        End If
        ' The curve moves to Y2, but the Y2 axis is only visible if initializeGraph made it so.
        If Y2_axis Then
            myCurve.IsY2Axis = True
        End If

        myCurve.Symbol.Fill = New Fill(Color.White)
        myCurve.Line.Width = 4

        ' Rescale the axis
        graph.AxisChange()

        ' Redraw the graph
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Finds the visible curve with the smallest normalized distance to a screen point and returns
    ''' it through NearestCurve and NearestCurveIndex. It returns True on success. It returns False
    ''' with Nothing and −1 when no segment qualifies or when anything throws.
    ''' </summary>
    Public Function FindNearestCurve(GraphPane As GraphPane, PointLocation As Point, ByRef NearestCurve As CurveItem, ByRef NearestCurveIndex As Integer) As Boolean

        FindNearestCurve = False

        Try

            ' Initialize to an "impossible" value
            Dim MinimumDistance As Double = -1
            ' −1 stands for "no curve yet". The index is into the full CurveList, which includes
            ' hidden curves.
            NearestCurveIndex = -1

            Dim SegX As Double
            Dim SegY As Double
            Dim Intercept As Double
            Dim Distance As Double
            Dim Curve As CurveItem
            Dim PointX As Double
            Dim PointY As Double
            Dim PointX2 As Double
            Dim PointY1 As Double
            Dim PointY2 As Double

            ' Convert screen coordinates to graph coordinates, on both Y axes
            GraphPane.ReverseTransform(PointLocation, PointX, PointX2, PointY1, PointY2)

            ' Normalize the axis range to "1" to simplify the processing
            Dim XScale As Double = GraphPane.XAxis.Scale.Max - GraphPane.XAxis.Scale.Min
            ' Every coordinate is divided by its axis span so X and Y distances are comparable.
            ' A curve plotted on Y2 is measured in Y2 units with the Y2 span. Example:
            ' X span 100, Y span 50, segment (0,0)-(10,10) becomes (0,0)-(0.1,0.2) with slope 2
            ' and intercept 0; a click at (10,0) becomes (0.1,0), giving |2·0.1 − 0 + 0| / √5 ≈
            ' 0.089.
            Dim YScale As Double

            ' Loop over each curve
            For IndexCurve As Integer = 0 To GraphPane.CurveList.Count - 1
                Curve = GraphPane.CurveList(IndexCurve)
                If Curve.IsVisible Then
                    ' ReverseTransform gave a Y value for each Y axis, so each curve is compared
                    ' against the Y value and span of its own axis.
                    PointY = If(Curve.IsY2Axis, PointY2, PointY1)
                    YScale = If(Curve.IsY2Axis, GraphPane.Y2Axis.Scale.Max - GraphPane.Y2Axis.Scale.Min, GraphPane.YAxis.Scale.Max - GraphPane.YAxis.Scale.Min)

                    ' Loop over each line segment that makes up the curve
                    For Index As Integer = 0 To Curve.NPts - 2

                        ' A segment is only measured when the click's Y lies within the segment's
                        ' Y range or its X lies within the segment's X range. Curves with fewer
                        ' than two points have no segments to test.
                        If ((Curve.Points(Index + 1).Y >= PointY And Curve.Points(Index).Y <= PointY) Or _
                        (Curve.Points(Index + 1).Y <= PointY And Curve.Points(Index).Y >= PointY) Or _
                        (Curve.Points(Index + 1).X >= PointX And Curve.Points(Index).X <= PointX) Or _
                        (Curve.Points(Index + 1).X <= PointX And Curve.Points(Index).X >= PointX)) Then

                            ' Test for vertical line as close match
                            If (Curve.Points(Index + 1).X / XScale - Curve.Points(Index).X / XScale = 0.0) Then
                                ' A segment with zero X width is vertical and has no slope. Its
                                ' distance is the normalized horizontal gap to the click.
                                Distance = Abs((Curve.Points(Index).X / XScale) - (PointX / XScale))
                            Else

                                ' Calculate the slope of the current line segment
                                ' (normalized to the scale factors)
                                SegY = (Curve.Points(Index + 1).Y / YScale - Curve.Points(Index).Y / YScale) / _
                                        (Curve.Points(Index + 1).X / XScale - Curve.Points(Index).X / XScale)

                                ' calculate the Y value at the X intercept of the line
                                Intercept = (Curve.Points(Index).Y / YScale) - (SegY * Curve.Points(Index).X / XScale)

                                ' Calculate the shortest distance to the line (from the clicked point)
                                Distance = Abs(SegY * PointX / XScale - (PointY / YScale) + Intercept) / Sqrt(1.0 + SegY * SegY)
                            End If

                            ' Is it the closest so far?
                            If MinimumDistance = -1 Then
                                ' The distance is measured to the infinite line through the two
                                ' points, not to the segment itself. The strip test above is what
                                ' limits which segments count. On a tie, the earlier curve wins
                                ' because the comparison is strict.
                                MinimumDistance = Distance
                                NearestCurveIndex = IndexCurve
                            ElseIf Distance < MinimumDistance Then
                                MinimumDistance = Distance
                                NearestCurveIndex = IndexCurve
                            End If
                        End If
                    Next

                End If
            Next

            ' Here the index is either −1 or a valid position, and this check turns −1 into the
            ' False result.
            If NearestCurveIndex >= 0 And NearestCurveIndex < GraphPane.CurveList.Count Then
                NearestCurve = GraphPane.CurveList(NearestCurveIndex)
                Return True
            Else
                NearestCurve = Nothing
                NearestCurveIndex = -1
                Return False
            End If

        Catch ex As Exception
            ' Any exception is reported the same way as "nothing found".
            NearestCurve = Nothing
            NearestCurveIndex = -1
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Marks two points with yellow, red-bordered symbols. The line is transparent, so only the
    ''' dots are visible. No existing curve is removed, and there is no AxisChange or Invalidate, so
    ''' the dots appear on the next repaint the caller causes.
    ''' </summary>
    Public Sub plotGlassBreakDots(graph As ZedGraph.ZedGraphControl, x1 As Double, y1 As Double, x2 As Double, y2 As Double, curve_title As String)

        Dim list As New PointPairList()

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        list.Add(x1, y1)
        list.Add(x2, y2)
        Dim myCurve2 As LineItem = myPane.AddCurve(curve_title, list, Color.Transparent)
        myCurve2.Symbol.Size = 7
        myCurve2.Symbol.Fill = New Fill(Color.Yellow)
        myCurve2.Symbol.Border.Color = Color.Red
        myCurve2.Line.Width = 2

    End Sub
    ''' <summary>
    ''' Plots a ResistanceFunction as a red line of Resistance against Displacement, with "Yield
    ''' Points" tooltips. Any curve with the same label is replaced, and the Y axis is coloured red.
    ''' </summary>
    Public Sub plotData(graph As ZedGraph.ZedGraphControl, data As ResistanceFunction, curve_title As String)


        If data Is Nothing Then Exit Sub

        Dim curve_exists As Boolean = False

        For Each item As CurveItem In graph.GraphPane.CurveList
            If item.Label.Text = curve_title Then curve_exists = True
        Next

        If curve_exists Then graph.GraphPane.CurveList.Remove(graph.GraphPane.CurveList(curve_title))

        Dim list As New PointPairList

        Dim string_box As String


        For i As Integer = 0 To data.Count - 1
            string_box = "Yield Points" & vbCrLf
            string_box = string_box & "δi:=" & data(i).Displacement.ToString("n1") & " mm" & vbCrLf
            string_box = string_box & "Ri:=" & data(i).Resistance.ToString("n1") & " kN" & vbCrLf

            list.Add(data(i).Displacement, data(i).Resistance, string_box)

        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, Drawing.Color.Red, SymbolType.None)
        myCurve.Line.Width = 2
        myCurve.Line.IsAntiAlias = True

        myCurve.Symbol.Fill = New Fill(Color.White)

        ' The Y axis turns red whatever colour earlier plots gave it.
        myPane.YAxis.Color = Drawing.Color.Red
        myPane.YAxis.Scale.FontSpec.FontColor = Drawing.Color.Red
        myPane.YAxis.Title.FontSpec.FontColor = Drawing.Color.Red

        ' Rescale the axis
        graph.AxisChange()

        ' Redraw the graph
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Same as the ResistanceFunction overload above, but the line colour comes from the caller and
    ''' the tooltips say "Glass break point". The Y axis is still coloured red.
    ''' </summary>
    Public Sub plotData(graph As ZedGraph.ZedGraphControl, data As ResistanceFunction, curve_title As String, color As Drawing.Color)


        If data Is Nothing Then Exit Sub

        Dim curve_exists As Boolean = False

        For Each item As CurveItem In graph.GraphPane.CurveList
            If item.Label.Text = curve_title Then curve_exists = True
        Next

        If curve_exists Then graph.GraphPane.CurveList.Remove(graph.GraphPane.CurveList(curve_title))

        Dim list As New PointPairList

        Dim string_box As String


        For i As Integer = 0 To data.Count - 1
            string_box = "Glass break point" & vbCrLf
            string_box = string_box & "δi:=" & data(i).Displacement.ToString("n1") & " mm" & vbCrLf
            string_box = string_box & "Ri:=" & data(i).Resistance.ToString("n1") & " kN" & vbCrLf

            list.Add(data(i).Displacement, data(i).Resistance, string_box)

        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, color, SymbolType.None)
        myCurve.Line.Width = 2
        myCurve.Line.IsAntiAlias = True

        ' Drawing.Color is written in full here because VB names are case-insensitive, so Color on
        ' its own would refer to the color parameter.
        myCurve.Symbol.Fill = New Fill(Drawing.Color.White)

        myPane.YAxis.Color = Drawing.Color.Red
        myPane.YAxis.Scale.FontSpec.FontColor = Drawing.Color.Red
        myPane.YAxis.Title.FontSpec.FontColor = Drawing.Color.Red

        ' Rescale the axis
        graph.AxisChange()

        ' Redraw the graph
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Shows a single point as a large blue dot with a black border, replacing any curve with the
    ''' same label. Only Invalidate is called, so the axes are not rescaled to include the dot.
    ''' </summary>
    Public Sub plotGlassBreakDot(graph As ZedGraph.ZedGraphControl, x1 As Double, y1 As Double, curve_title As String)

        Dim curve_exists As Boolean = False


        For Each item As CurveItem In graph.GraphPane.CurveList
            If item.Label.Text = curve_title Then curve_exists = True
        Next

        If curve_exists Then graph.GraphPane.CurveList.Remove(graph.GraphPane.CurveList(curve_title))

        Dim list As New PointPairList()

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        list.Add(x1, y1)
        Dim myCurve2 As LineItem = myPane.AddCurve(curve_title, list, Color.Transparent)
        myCurve2.Symbol.Size = 10
        myCurve2.Symbol.Fill = New Fill(Color.Blue)
        myCurve2.Symbol.Border.Color = Color.Black
        myCurve2.Line.Width = 3

        ' Redraw the graph
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Draws dotted horizontal reference lines, each with an italic caption, at the pre-break and
    ''' post-break resistance levels. The lines span the X scale as it stands when this runs, so
    ''' call it after the axes are set. Repeated calls add more objects, because nothing is removed
    ''' first.
    ''' </summary>
    Public Sub plotGlassBreakResistances(graph As ZedGraph.ZedGraphControl, PreBreakResistance As Double, PostBreakResistance As Double)


        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim line As LineObj

        Dim textLabel As TextObj

        ' Only a positive resistance gets a line. A value of zero or below draws nothing.
        If PreBreakResistance > 0 Then
            line = New LineObj(Color.Black, myPane.XAxis.Scale.Min, PreBreakResistance, myPane.XAxis.Scale.Max, PreBreakResistance)
            line.Line.Width = 2
            line.Line.Style = Drawing2D.DashStyle.Dot
            line.IsClippedToChartRect = True
            ' Add the line to the GraphObjList of the pane
            myPane.GraphObjList.Add(line)

            ' Label the line in the axis scale coordinate frame
            textLabel = New TextObj("Design pre-break resistance", 0.98 * myPane.XAxis.Scale.Max, PreBreakResistance)
            ' The caption is right- and bottom-aligned at 98% of the X maximum, so it sits just
            ' above the line near the right edge. For an X maximum of 200, its right edge is at
            ' 196.
            textLabel.Location.CoordinateFrame = CoordType.AxisXYScale
            textLabel.Location.AlignH = AlignH.Right
            textLabel.Location.AlignV = AlignV.Bottom
            textLabel.FontSpec.IsItalic = True
            textLabel.FontSpec.IsBold = False
            textLabel.FontSpec.Fill.IsVisible = False
            textLabel.FontSpec.Border.IsVisible = False
            textLabel.IsClippedToChartRect = True
            myPane.GraphObjList.Add(textLabel)
        End If
        If PostBreakResistance > 0 Then
            line = New LineObj(Color.Black, myPane.XAxis.Scale.Min, PostBreakResistance, myPane.XAxis.Scale.Max, PostBreakResistance)
            line.Line.Width = 2
            line.Line.Style = Drawing2D.DashStyle.Dot
            line.IsClippedToChartRect = True
            ' Add the line to the GraphObjList of the pane
            myPane.GraphObjList.Add(line)

            ' Label the line in the axis scale coordinate frame
            textLabel = New TextObj("Design membrane resistance", 0.98 * myPane.XAxis.Scale.Max, PostBreakResistance)
            textLabel.Location.CoordinateFrame = CoordType.AxisXYScale
            textLabel.Location.AlignH = AlignH.Right
            textLabel.Location.AlignV = AlignV.Bottom
            textLabel.FontSpec.IsItalic = True
            textLabel.FontSpec.IsBold = False
            textLabel.FontSpec.Fill.IsVisible = False
            textLabel.FontSpec.Border.IsVisible = False
            textLabel.IsClippedToChartRect = True
            myPane.GraphObjList.Add(textLabel)
        End If


        ' Redraw the graph
        graph.Invalidate()


    End Sub
    ''' <summary>
    ''' Clears the pane and draws a window centred on the origin: two corner-to-corner diagonals and
    ''' a grey-filled rectangle. A caption at the top centre of the chart describes how the film is
    ''' attached. For a width of 1000 and a height of 500, the corners are at (±500, ±250).
    ''' </summary>
    Public Sub DrawWindowOutline(ByRef gph As ZedGraph.ZedGraphControl, WindowHeight As Double, WindowWidth As Double, EdgeAttachment As Integer)

        ' Clearing both the curves and the graph objects removes earlier outlines and captions, so
        ' repeated calls do not stack up.
        gph.GraphPane.CurveList.Clear()
        gph.GraphPane.GraphObjList.Clear()

        Dim data As New List(Of Double())

        ' Each diagonal is a two-point curve filled with Transparent, so it adds no visible fill.
        data.Add(New Double() {-WindowWidth / 2, -WindowHeight / 2})
        data.Add(New Double() {WindowWidth / 2, WindowHeight / 2})
        DrawWindow(gph, data, "Window Outline", 0, 1, Color.Black, 1, DashStyle.Solid, Color.Transparent)

        data = New List(Of Double())

        data.Add(New Double() {-WindowWidth / 2, WindowHeight / 2})
        data.Add(New Double() {WindowWidth / 2, -WindowHeight / 2})
        DrawWindow(gph, data, "Window Outline", 0, 1, Color.Black, 1, DashStyle.Solid, Color.Transparent)

        data = New List(Of Double())

        ' Five points, with the last equal to the first, close the rectangle.
        data.Add(New Double() {-WindowWidth / 2, -WindowHeight / 2})
        data.Add(New Double() {-WindowWidth / 2, WindowHeight / 2})
        data.Add(New Double() {WindowWidth / 2, WindowHeight / 2})
        data.Add(New Double() {WindowWidth / 2, -WindowHeight / 2})
        data.Add(New Double() {-WindowWidth / 2, -WindowHeight / 2})

        DrawWindow(gph, data, "Window Outline", 0, 1, Color.Black, 2, DashStyle.Solid, Color.LightGray)

        ' Values 0 to 3 choose the caption, and any other value leaves the window without one.
        ' ChartFraction (0.5, 0) with top alignment places the text at the top centre of the
        ' chart, in front of the curves.
        Select Case EdgeAttachment
            Case 0
                Dim text_label As New TextObj("Film/laminate is attached to the frame on all four edges.", 0.5, 0, CoordType.ChartFraction, AlignH.Center, AlignV.Top)
                text_label.ZOrder = ZOrder.A_InFront

                gph.GraphPane.GraphObjList.Add(text_label)
            Case 1
                Dim text_label As New TextObj("Film/laminate is attached to the frame on the vertical edges.", 0.5, 0, CoordType.ChartFraction, AlignH.Center, AlignV.Top)
                text_label.ZOrder = ZOrder.A_InFront

                gph.GraphPane.GraphObjList.Add(text_label)
            Case 2
                Dim text_label As New TextObj("Film/laminate is attached to the frame on the horizontal edges.", 0.5, 0, CoordType.ChartFraction, AlignH.Center, AlignV.Top)
                text_label.ZOrder = ZOrder.A_InFront
                gph.GraphPane.GraphObjList.Add(text_label)
            Case 3
                Dim text_label As New TextObj("Film/laminate is not attached to the frame.", 0.5, 0, CoordType.ChartFraction, AlignH.Center, AlignV.Top)
                text_label.ZOrder = ZOrder.A_InFront
                gph.GraphPane.GraphObjList.Add(text_label)

        End Select

        gph.Invalidate()
    End Sub
    ''' <summary>
    ''' Adds one unmarked curve from element x and element y of each row, with the given line style
    ''' and fill colour. It is used by DrawWindowOutline.
    ''' </summary>
    Public Sub DrawWindow(ByRef graph As ZedGraph.ZedGraphControl, data As List(Of Double()), curve_title As String, x As Integer, y As Integer, line_color As Color, line_width As Integer, line_style As Drawing2D.DashStyle, fill_color As Color)


        Dim list As New PointPairList()

        For i As Integer = 0 To data.Count - 1


            list.Add(data(i)(x), data(i)(y))

        Next

        ' Get a reference to the GraphPane
        Dim myPane As GraphPane = graph.GraphPane

        Dim myCurve As LineItem = myPane.AddCurve(curve_title, list, line_color, SymbolType.None)
        myCurve.Line.IsAntiAlias = True
        myCurve.Line.Width = line_width
        myCurve.Line.Style = line_style
        myCurve.Line.Color = line_color
        ' The fill is always set, so passing Color.Transparent is how a caller gets a line with no
        ' visible fill.
        myCurve.Line.Fill = New Fill(fill_color)

        ' Rescale the axis
        graph.AxisChange()

        ' Redraw the graph
        graph.Invalidate()

    End Sub


End Module
