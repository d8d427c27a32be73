' Draws and pages through eleven line charts of results along a lateral pipe, one Chart control
' per graph. The Next and Previous buttons hide the visible chart, show its neighbour, shift
' intShowGraphIndex by one and call PlotChart. PlotChart picks the control for that index and
' calls SetUpChartArea, which chooses titles and axis maxima and hands them to ChartAreasNew to
' rebuild the area. PlotChart then fills points from the Ehe, Spc or Flv arrays, using
' FormtLineChartType for the three-curve graphs. intShowGraphIndex, strSystemConfigOption, the
' data arrays, their row counts and the axis-maximum arrays are shared form state and must be
' filled before paging.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variable Declarations"
    'Form-Level variable declarations exclusively used by this form object

    'Array stores data for current project chosen for printing output and charts


    'Arrys that hold data from Solver class object that is used for plotting charts


    'Chart object variables

    'Arrays and variables to determine axis scaling for charts


    'These arrays hold the largest values for the horizontal -vertical axis values

#End Region

    ''' <summary>
    ''' Rebuilds one chart's area, title and axes, scaling both axes from zero to 1.2 times the
    ''' given maxima. For graph 1, and for graph 3 in the "Droptube-Prv-Emitter" configuration, the
    ''' series and legend collections are left alone because PlotChart adds their curves itself.
    ''' Every other graph ends with exactly one blue line series named strLegend_Can. The legend
    ''' text is used only for that series.
    ''' </summary>
    Private Sub ChartAreasNew(ByVal chrCurrChartName_Can As Chart, ByVal strChartTitle_Can As String, ByVal strXAxisTitle_Can As String, ByVal strYAxisTitle_Can As String, ByVal strLegend_Can As String, ByVal MaxXAxis_Can As Double, ByVal MaxYAxis_Can As Double, ByVal intShowGraphIndex_Can As Integer)

        'creates new chart areas for left-hand chart and adds to the chart
        ' modifies a Chart control to display labels, axis titles and min/max axis values for graphs
        chrCurrChartName_Can.ChartAreas.Clear()
        chrCurrChartName_Can.Titles.Clear()

        ' Clearing first guarantees one area and one title after each call, so Titles(0) below is
        ' the title just added. The With block looks the area up by this same "Default" name.
        chrCurrChartName_Can.ChartAreas.Add("Default")  ' default name of chart area
        chrCurrChartName_Can.Titles.Add(strChartTitle_Can)
        ''Sets the Chart Title Font Type and size
        chrCurrChartName_Can.Titles(0).Font = New Font("Microsoft Sans Serif", 11)

        With chrCurrChartName_Can.ChartAreas("Default")
            ' default name of chart area

            ' Modify the Horizontal axes settings
            .AxisX.Title = strXAxisTitle_Can
            .AxisX.TitleFont = New Font("Microsoft Sans Serif", 10)
            .AxisX.LabelStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
            .AxisX.Minimum = 0
            ' Adds 20% headroom above the largest data value. Example: MaxXAxis_Can = 100 gives
            ' Maximum 120 and Interval Math.Round(24) = 24, so grid lines fall at 0, 24, 48, 96
            ' and 120. A maximum of 0 gives Maximum 0 and Interval 0.
            .AxisX.Maximum = MaxXAxis_Can + 0.2 * MaxXAxis_Can
            ' Math.Round rounds halves to even, and small axes can round down to nothing. A
            ' Maximum of 2.4 gives 0.48, which rounds to an Interval of 0.
            .AxisX.Interval = Math.Round(.AxisX.Maximum / 5)
            .AxisX.IsMarginVisible = True
            .AxisX.MajorGrid.LineColor = Color.SkyBlue

            'Modify the vertical axes settings
            .AxisY.Title = strYAxisTitle_Can
            .AxisY.TitleFont = New Font("Microsoft Sans Serif", 10)
            .AxisY.LabelStyle.Font = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)
            .AxisY.Minimum = 0
            ' Uses the same 1.2 headroom and fifth-of-range interval as the horizontal axis.
            ' Example: MaxYAxis_Can = 35 gives Maximum 42 and Interval Math.Round(8.4) = 8.
            .AxisY.Maximum = MaxYAxis_Can + 0.2 * MaxYAxis_Can
            .AxisY.MajorGrid.LineColor = Color.SkyBlue
            .AxisY.Interval = Math.Round(.AxisY.Maximum / 5)

        End With

        'Clear series so that each time the Next button is clicked only one series will be created
        For Each serCurrent As Series In chrCurrChartName_Can.Series
            ' Empties the points of every series without removing the series. No points from an
            ' earlier visit survive, even on the graphs whose series collection is kept below.
            serCurrent.Points.Clear()
        Next

        ' Graph 1 and the PRV form of graph 3 skip this block. PlotChart has already removed their
        ' series and adds three named curves through FormtLineChartType.
        If Not intShowGraphIndex_Can = 1 Then

            If Not (intShowGraphIndex_Can = 3 AndAlso strSystemConfigOption = "Droptube-Prv-Emitter") Then

                'Clear  Legends and Series  so that each time through routine  only one Legend and Series will be created
                chrCurrChartName_Can.Legends.Clear()
                ' Recreating the legend under the name "Default" lets the next line look it up by
                ' that name.
                chrCurrChartName_Can.Legends.Add("Default")

                chrCurrChartName_Can.Legends("Default").Docking = Docking.Top

                'Add a single series to the chart
                chrCurrChartName_Can.Series.Clear()
                ' PlotChart writes the single-curve graphs into Series(0), so this must be the
                ' only series left in the collection. The legend is disabled, so the series name
                ' is never shown.
                chrCurrChartName_Can.Series.Add(strLegend_Can)
                chrCurrChartName_Can.Legends(0).Enabled = False
                'Define Line Chart Type
                With chrCurrChartName_Can.Series(0)
                    .BorderWidth = 1
                    .Color = Color.Blue
                    .ChartType = SeriesChartType.Line
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' Maps intShowGraphIndex to a chart title, axis titles, a legend name and two axis maxima,
    ''' then makes one ChartAreasNew call. An index outside 1 to 11 matches no case, so the chart is
    ''' left as it was. The horizontal maximum comes from slot 0 for graphs 1 and 2, slot 1 for
    ''' graphs 3 and 4, and slot 2 for graphs 5 to 11. The vertical slot is always the graph index
    ''' minus one.
    ''' </summary>
    Private Sub SetUpChartArea(ByVal chrCurrChartName_Sua As Chart)
        'Sets up chart area object including axes titles, chart title and chart font descriptors for the current printed chart.  

        Dim strChartTitle_Sua As String = String.Empty
        Dim strXAxisTitle_Sua As String = String.Empty
        Dim strYAxisTitle_Sua As String = String.Empty
        Dim strLegend_Sua As String = String.Empty
        Dim dblMaxXAxis_Sua As Double
        Dim dblMaxYAxis_Sua As Double

        Select Case intShowGraphIndex
            Case 1
                ' The legend stays empty here because ChartAreasNew creates no series for graph 1.
                ' The ELV, HGL and EGL series are named in PlotChart.
                strChartTitle_Sua = "Lateral Elevation Profile, Hydraulic Grade Line, And Energy Grade Line "

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Lat centerline elv, hydraulic head, And total head (m)"
                ' Graphs 1 and 2 share horizontal slot 0, matching PlotChart reading their x
                ' values from column 0 of the Ehe array.
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(0)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(0)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 2
                strChartTitle_Sua = "Lateral Pressure Profile"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Lateral pressure (m)"
                strLegend_Sua = "Pressure"
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(0)
                ' Vertical slot 1 is the graph index minus one, the pattern every case follows up
                ' to slot 10 for graph 11.
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(1)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 3
                ' Only the PRV configuration can match here, because intShowGraphIndex is 3 in
                ' this case. It selects titles naming all three plotted curves; other
                ' configurations get the single emitter-head title.
                If intShowGraphIndex = 1 OrElse (intShowGraphIndex = 3 AndAlso strSystemConfigOption = "Droptube-Prv-Emitter") Then
                    strChartTitle_Sua = "Emitter Head Differential And Prv-inlet And -set Pressure Profiles"
                    strYAxisTitle_Sua = "Emitter head diff. And prv-inlet And prv-set pressures (m)"
                    strLegend_Sua = "Emitter Head Diff. And prv Pressures"
                Else
                    strChartTitle_Sua = "Emitter Head Differential Profile"
                    strYAxisTitle_Sua = "Head differential across emitter (m)"
                    strLegend_Sua = "Emitter head diff."
                End If

                strXAxisTitle_Sua = "Distance along the lateral (m)"

                ' Graphs 3 and 4 take their x values from the Spc array, so they use their own
                ' horizontal maximum in slot 1.
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(1)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(2)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 4
                strChartTitle_Sua = "Emitter Discharge Profile"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Emitter discharge (GPM)"
                strLegend_Sua = "Discharge "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(1)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(3)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 5
                strChartTitle_Sua = "Lateral Discharge Profile"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Lateral discharge (GPM)"
                strLegend_Sua = "Discharge"
                ' Graphs 5 to 11 plot Flv rows, and all share horizontal slot 2.
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(4)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 6
                strChartTitle_Sua = "Friction Head Loss Profile, Pipe Segments "

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Friction head loss, in-pipe segment (cm)"
                strLegend_Sua = "Friction "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                ' Graphs 6, 7, 9 and 10 label their vertical axis in centimetres, while the other
                ' graphs use metres or GPM.
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(5)

                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 7
                strChartTitle_Sua = "Friction Head Loss Profile, Cumulative"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Friction head loss, cumulative (cm)"
                strLegend_Sua = "Friction "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(6)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 8
                strChartTitle_Sua = "Friction Factor "

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Friction factor (-)"
                strLegend_Sua = "Friction "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(7)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 9
                strChartTitle_Sua = "Local Head Loss Profile, Lateral Pipe Segment"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Local head loss, lateral pipe segment (cm)"
                strLegend_Sua = "Lhl "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(8)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 10
                strChartTitle_Sua = "Local Head Loss Profile, Cumulative"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Local head loss, cumulative (cm)"
                strLegend_Sua = "Lhl "
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(9)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

            Case 11
                strChartTitle_Sua = "Velocity Head Profile"

                strXAxisTitle_Sua = "Distance along the lateral (m)"
                strYAxisTitle_Sua = "Velocity head (cm/s)"
                strLegend_Sua = "Velocity head"
                dblMaxXAxis_Sua = dblMaxValDataHorizontalAxis(2)
                dblMaxYAxis_Sua = dblMaxValDataVerticalAxis(10)
                'display chart
                ChartAreasNew(chrCurrChartName_Sua, strChartTitle_Sua, strXAxisTitle_Sua, strYAxisTitle_Sua, strLegend_Sua, dblMaxXAxis_Sua, dblMaxYAxis_Sua, intShowGraphIndex)

        End Select

    End Sub

    'checks the config option for charts: where there is a prv, includes an extra series which wth be plotted in a contrasting color
    Private Sub FormtLineChartType(ByVal chrCurrChartName_Flt As Chart, ByVal strLegend_Flt As String, ByVal intXAxisIndex_Flt As Integer, ByVal intYAxisIndex_Flt As Integer, ByVal intArrRowIndex_Flt As Integer, ByVal intShowGraphIndex_Flt As Integer, ByVal intChartSeriesIndex_Flt As Integer, ByVal dblChartDataArray_Ehe(,) As Double)

        ' Adds a new series on every call rather than reusing one. PlotChart therefore removes the
        ' existing series before calling this for the multi-curve graphs.
        chrCurrChartName_Flt.Series.Add(New Series(strLegend_Flt))



        'Format the Chart Line Series
        If (intShowGraphIndex_Flt = 1) OrElse (intShowGraphIndex_Flt = 3 AndAlso strSystemConfigOption = "Droptube-Prv-Emitter") Then
            With chrCurrChartName_Flt.Series(strLegend_Flt)
                .BorderWidth = 1
                ' Colour depends on the graph. In graph 1, series 1 to 3 (ELV, HGL, EGL) are
                ' black, red and blue. In the PRV graph 3 (emitter head difference, PRV inlet, PRV
                ' set) they are black, blue and red. Any other series index keeps the chart's
                ' default colour.
                Select Case intChartSeriesIndex_Flt
                    Case 1
                        .Color = Color.Black
                    Case 2
                        If intShowGraphIndex_Flt = 1 Then
                            .Color = Color.Red
                        Else
                            .Color = Color.Blue
                        End If
                    Case 3
                        If intShowGraphIndex_Flt = 1 Then
                            .Color = Color.Blue
                        Else
                            .Color = Color.Red
                        End If
                End Select

                .ChartType = SeriesChartType.Line
            End With


        Else
            ' All other graphs draw this series as a single blue line, the same style
            ' ChartAreasNew gives.
            With chrCurrChartName_Flt.Series(strLegend_Flt)
                .BorderWidth = 1
                .Color = Color.Blue
                .ChartType = SeriesChartType.Line
            End With
        End If

        Dim iSeriesPoints_Flt As Integer
        'Adds series points to make line chart
        For iSeriesPoints_Flt = 0 To (intArrRowIndex_Flt - 1)
            chrCurrChartName_Flt.Series(strLegend_Flt).Points.AddXY(dblChartDataArray_Ehe(iSeriesPoints_Flt, intXAxisIndex_Flt), dblChartDataArray_Ehe(iSeriesPoints_Flt, intYAxisIndex_Flt))
        Next
    End Sub

    ''' <summary>
    ''' Draws the graph chosen by intShowGraphIndex into its own Chart control, which is also stored
    ''' in chrCurrChartName. Each case first calls SetUpChartArea, which clears old points and fixes
    ''' the axes. Single-curve graphs then add points straight to Series(0). Graph 1 and the PRV
    ''' form of graph 3 build their curves through FormtLineChartType.
    ''' </summary>
    Private Sub PlotChart()

        Dim iSeriesCharts_PC As Integer
        Dim intXAxisIndex_PC As Integer
        Dim intYAxisIndex_PC As Integer

        Dim strLegendName_PC As String = ""


        Select Case intShowGraphIndex
            Case 1

                'clear any series which were added for the same series
                chrCurrChartName = chartEglHglElv
                ' The upper bound is read once, and the front series is removed each pass, which
                ' empties the collection. With 3 series there are 3 passes, each removing index 0.
                If chrCurrChartName.Series.Count > 0 Then
                    For iRemove_PC As Integer = 0 To chrCurrChartName.Series.Count - 1
                        chrCurrChartName.Series.RemoveAt(0)
                    Next
                End If

                SetUpChartArea(chrCurrChartName)

                'Note: Pattern which repeated for numerous reports:  ( near bottom of finction)

                For iSeriesCharts_PC = 1 To 3
                    ' All three curves share x column 0 of the Ehe array. Series 1, 2 and 3 read y
                    ' columns 1, 2 and 3 for ELV, HGL and EGL.
                    intXAxisIndex_PC = 0
                    intYAxisIndex_PC = iSeriesCharts_PC
                    Select Case iSeriesCharts_PC
                        Case 1
                            strLegendName_PC = "ELV"
                        Case 2
                            strLegendName_PC = "HGL"
                        Case 3
                            strLegendName_PC = "EGL"
                    End Select
                    FormtLineChartType(chrCurrChartName, strLegendName_PC, intXAxisIndex_PC, intYAxisIndex_PC, intArrRowIndex_Ehe, intShowGraphIndex, iSeriesCharts_PC, dblChartDataArray_Ehe)
                Next


            Case 2
                chrCurrChartName = chartLatPressure
                SetUpChartArea(chrCurrChartName)

                'Adds series points to make line chart
                For iSeriesPoints_PC As Integer = 0 To (intArrRowIndex_Ehe - 1)
                    ' Series(0) is the single series ChartAreasNew just created. Pressure is read
                    ' from column 4 of the Ehe array.
                    chartLatPressure.Series(0).Points.AddXY(dblChartDataArray_Ehe(iSeriesPoints_PC, 0), dblChartDataArray_Ehe(iSeriesPoints_PC, 4))
                Next
            Case 3
                chrCurrChartName = chartSprPrvInletSetPres
                'clear any series which may have been added for the same series
                If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                    ' Only the PRV configuration removes series here. Otherwise ChartAreasNew
                    ' clears the series and creates one itself.
                    If chrCurrChartName.Series.Count > 0 Then
                        For iRemove_PC As Integer = 0 To chrCurrChartName.Series.Count - 1
                            chrCurrChartName.Series.RemoveAt(0)
                        Next
                    End If
                End If

                SetUpChartArea(chrCurrChartName)

                'plots 3 curves for a prv system, one curve otherwise
                If strSystemConfigOption = "Droptube-Prv-Emitter" Then
                    ' Series 1 to 3 read y columns 1 to 3 of the Spc array: emitter head
                    ' difference, PRV inlet and PRV set pressure.
                    For iSeriesCharts_PC = 1 To 3
                        intXAxisIndex_PC = 0
                        intYAxisIndex_PC = iSeriesCharts_PC
                        Select Case iSeriesCharts_PC
                            Case 1
                                strLegendName_PC = "Emitter Head Diff"
                            Case 2
                                strLegendName_PC = "Prv h_inlet"
                            Case 3
                                strLegendName_PC = "Prv h_set"
                        End Select
                        FormtLineChartType(chrCurrChartName, strLegendName_PC, intXAxisIndex_PC, intYAxisIndex_PC, intArrRowIndex_Spc, intShowGraphIndex, iSeriesCharts_PC, dblChartDataArray_Spc)
                    Next
                Else
                    ' Without a PRV only one curve is drawn, from column 1 of the Spc array.
                    strLegendName_PC = "Emitter Head Diff"
                    intXAxisIndex_PC = 0
                    iSeriesCharts_PC = 1
                    intYAxisIndex_PC = iSeriesCharts_PC

                    FormtLineChartType(chrCurrChartName, strLegendName_PC, intXAxisIndex_PC, intYAxisIndex_PC, intArrRowIndex_Spc, intShowGraphIndex, iSeriesCharts_PC, dblChartDataArray_Spc)

                End If

            Case 4
                chrCurrChartName = chartSprDischarge
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Spc - 1)
                    ' Columns 2 and 3 of the Spc array hold the PRV pressures in that
                    ' configuration, so discharge is read from column 4. Otherwise it is read from
                    ' column 2.
                    If (strSystemConfigOption = "Droptube-Prv-Emitter") Then
                        chartSprDischarge.Series(0).Points.AddXY(dblChartDataArray_Spc(Points, 0), dblChartDataArray_Spc(Points, 4))
                    Else
                        chartSprDischarge.Series(0).Points.AddXY(dblChartDataArray_Spc(Points, 0), dblChartDataArray_Spc(Points, 2))
                    End If
                Next

            Case 5
                chrCurrChartName = chartLatDischarge
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    ' Graphs 5 to 11 all take x from Ehe column 0 but iterate over
                    ' intArrRowIndex_Flv rows. The Ehe array must therefore hold at least that
                    ' many rows. Their y values come from Flv columns 1 to 7 in turn.
                    chartLatDischarge.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 1))

                Next

            Case 6
                chrCurrChartName = chartFhlPipeSeg
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartFhlPipeSeg.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 2))
                Next

            Case 7
                chrCurrChartName = chartFhlCum
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartFhlCum.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 3))
                Next

            Case 8
                chrCurrChartName = chartFrictionFactor
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartFrictionFactor.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 4))
                Next

            Case 9
                chrCurrChartName = chartLhlPipeSeg
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartLhlPipeSeg.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 5))
                Next

            Case 10
                chrCurrChartName = chartLhlCum
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartLhlCum.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 6))
                Next

            Case 11
                chrCurrChartName = chartVelHead
                SetUpChartArea(chrCurrChartName)

                For Points As Integer = 0 To (intArrRowIndex_Flv - 1)
                    chartVelHead.Series(0).Points.AddXY(dblChartDataArray_Ehe(Points, 0), dblChartDataArray_Flv(Points, 7))
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Select Case True runs only the first case whose chart is visible, so exactly one chart is
    ''' hidden and its successor shown. The order of the cases is the paging order. If chartVelHead
    ''' is the visible chart, no case matches and visibility stays as it is.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        'the cases track which chart is currently visible and changes display to the next chart
        Select Case True
            Case chartEglHglElv.Visible
                chartEglHglElv.Visible = False
                chartLatPressure.Visible = True

            Case chartLatPressure.Visible
                chartLatPressure.Visible = False
                chartSprPrvInletSetPres.Visible = True

            Case chartSprPrvInletSetPres.Visible
                chartSprPrvInletSetPres.Visible = False
                chartSprDischarge.Visible = True

            Case chartSprDischarge.Visible

                chartSprDischarge.Visible = False
                chartLatDischarge.Visible = True

            Case chartLatDischarge.Visible
                chartLatDischarge.Visible = False
                chartFhlPipeSeg.Visible = True

            Case chartFhlPipeSeg.Visible
                chartFhlPipeSeg.Visible = False
                chartFhlCum.Visible = True

            Case chartFhlCum.Visible
                chartFhlCum.Visible = False
                chartFrictionFactor.Visible = True

            Case chartFrictionFactor.Visible
                chartFrictionFactor.Visible = False
                chartLhlPipeSeg.Visible = True

            Case chartLhlPipeSeg.Visible
                chartLhlPipeSeg.Visible = False
                chartLhlCum.Visible = True

            Case chartLhlCum.Visible
                chartLhlCum.Visible = False
                chartVelHead.Visible = True
        End Select
        ' The index must move in step with the visible chart so that PlotChart fills the chart
        ' just shown. Example: leaving chartLatPressure (graph 2) makes the index 3, and
        ' chartSprPrvInletSetPres is drawn.
        intShowGraphIndex += 1
        'plots part of the chart on the page where the chart series matches shows graph index
        PlotChart()
        ' Any forward step leaves an earlier chart to return to, so Previous is enabled.
        btnPrevious.Enabled = True

        'will disable the Next button when at last visible Chart graph i.e. #11
        If intShowGraphIndex = intMaxChartIndex Then
            ' Once the index reaches intMaxChartIndex, Next is disabled so the index cannot run
            ' past the last case PlotChart handles.
            btnNext.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads the output data of the project selected in lstProjectNames and displays it. An
    ''' incomplete project is refused before any tab or counter changes. An item must be selected in
    ''' the list, since SelectedItem.ToString() is called on it.
    ''' </summary>
    Private Sub btnOutputData_Chart_Click() Handles btnOutputData_Chart.Click


        ' Stops here with a message, leaving the current tab and data untouched.
        If InCompleteProjects_OutputDat() Then
            MessageBox.Show("Current project '" & strCurrentProjectName & "' is incomplete:  Doesn't contain chart data file",
                            "Incomplete project", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Selects Tab Control Index 0
        Dim intSelectedTab As Integer = TabControl1.SelectedIndex
        ' When any page other than intMinTab is selected, the tab attributes are reset and the
        ' selection moves back one page. Example: from page 2 the selection becomes page 1.
        If intSelectedTab <> intMinTab Then  'intminTab=0, then the Tab Control Page is not Minimum Tab Page Index 0
            blnTabControl2Open = True
            SetEnableAttributesTabPages()
            SetAttributesSystemData()

            'Changed to Common Routine for Visible Prpoerty of the Tab Controls- on all Tab pages.
            intSelectedTab -= 1
            TabControl1.SelectedIndex = intSelectedTab
        End If


        ' Both counters start from 0 before GetOutputDataFromFile receives them, so a second click
        ' does not continue from the previous project's counts.
        intNonTabDataIndex = 0
        intTabDataRowIndex = 0
        'lstProjectNames.SelectedItem.ToString() , this code statement now selects the name of the project on the Tab page
        strCurrentProjectName = lstProjectNames.SelectedItem.ToString()

        'NOTE the index variables for the nonTabularRowData and TabularInfoontabularRowData 
        GetOutputDataFromFile(dblTabularDataArray_Output, intNonTabDataIndex, intTabDataRowIndex)

        ' The non-tabular counter is passed one lower than its value after the read, while the
        ' tabular row counter is passed as is.
        DisplayOutputData(dblTabularDataArray_Output, intNonTabDataIndex - 1, intTabDataRowIndex)

    End Sub

    ''' <summary>
    ''' Mirrors btnNext_Click in reverse: the first visible chart in the chain is hidden and its
    ''' predecessor shown. If chartEglHglElv is visible, no case matches.
    ''' </summary>
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        'PREVIOUS GRAPH-BUTTON:  "btnPrevious_CLick routine
        Select Case True
            Case chartVelHead.Visible
                chartVelHead.Visible = False
                chartLhlCum.Visible = True
            Case chartLhlCum.Visible
                chartLhlCum.Visible = False
                chartLhlPipeSeg.Visible = True
            Case chartLhlPipeSeg.Visible
                chartLhlPipeSeg.Visible = False
                chartFrictionFactor.Visible = True
            Case chartFrictionFactor.Visible
                chartFrictionFactor.Visible = False
                chartFhlCum.Visible = True
            Case chartFhlCum.Visible
                chartFhlCum.Visible = False
                chartFhlPipeSeg.Visible = True
            Case chartFhlPipeSeg.Visible
                chartFhlPipeSeg.Visible = False
                chartLatDischarge.Visible = True
            Case chartLatDischarge.Visible
                chartLatDischarge.Visible = False
                chartSprDischarge.Visible = True
            Case chartSprDischarge.Visible
                chartSprDischarge.Visible = False
                chartSprPrvInletSetPres.Visible = True
            Case chartSprPrvInletSetPres.Visible
                chartSprPrvInletSetPres.Visible = False
                chartLatPressure.Visible = True
            Case chartLatPressure.Visible
                chartLatPressure.Visible = False
                chartEglHglElv.Visible = True

        End Select

        ' Decrementing keeps the index matched to the chart now visible before PlotChart redraws
        ' it.
        intShowGraphIndex -= 1
        PlotChart()

        'this will disable the Previous button when at first visible Chart graph i.e. #1
        If intShowGraphIndex = intMinChartIndex + 1 Then
            ' Previous is disabled when the index reaches intMinChartIndex + 1. Next is re-enabled
            ' below, because a backward step always leaves a later chart to move to.
            btnPrevious.Enabled = False
        End If

        btnNext.Enabled = True

    End Sub

End Class
